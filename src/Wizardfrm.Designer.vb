<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wizardfrm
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Wizardfrm))
        Me.PanOne = New System.Windows.Forms.Panel()
        Me.TV = New System.Windows.Forms.TreeView()
        Me.Img = New System.Windows.Forms.ImageList(Me.components)
        Me.lblSite = New System.Windows.Forms.Label()
        Me.btnDrill = New System.Windows.Forms.Button()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtSiteName = New System.Windows.Forms.TextBox()
        Me.LblTitleWizard = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnNext = New System.Windows.Forms.Button()
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.PanTwo = New System.Windows.Forms.Panel()
        Me.TxtPort = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtSvrAddress = New System.Windows.Forms.TextBox()
        Me.PanThree = New System.Windows.Forms.Panel()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.RdAnonymous = New System.Windows.Forms.RadioButton()
        Me.RdNormal = New System.Windows.Forms.RadioButton()
        Me.TxtServer = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtLocal = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ChkMask = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtPass = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtUser = New System.Windows.Forms.TextBox()
        Me.PanFour = New System.Windows.Forms.Panel()
        Me.ChkSave = New System.Windows.Forms.CheckBox()
        Me.ChkConnect = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PanOne.SuspendLayout()
        Me.PanTwo.SuspendLayout()
        CType(Me.TxtPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanThree.SuspendLayout()
        Me.PanFour.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanOne
        '
        Me.PanOne.BackColor = System.Drawing.Color.Gainsboro
        Me.PanOne.Controls.AddRange(New System.Windows.Forms.Control() {Me.TV, Me.lblSite, Me.btnDrill, Me.txtFolder, Me.Label1, Me.TxtSiteName})
        Me.PanOne.Location = New System.Drawing.Point(1, 84)
        Me.PanOne.Name = "PanOne"
        Me.PanOne.Size = New System.Drawing.Size(463, 188)
        Me.PanOne.TabIndex = 45
        '
        'TV
        '
        Me.TV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TV.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TV.ImageList = Me.Img
        Me.TV.Location = New System.Drawing.Point(72, 64)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(27, 8)
        Me.TV.TabIndex = 34
        '
        'Img
        '
        Me.Img.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.Img.ImageSize = New System.Drawing.Size(16, 16)
        Me.Img.ImageStream = CType(resources.GetObject("Img.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Img.TransparentColor = System.Drawing.Color.Transparent
        '
        'lblSite
        '
        Me.lblSite.BackColor = System.Drawing.Color.SlateGray
        Me.lblSite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSite.ForeColor = System.Drawing.Color.White
        Me.lblSite.Location = New System.Drawing.Point(73, 31)
        Me.lblSite.Name = "lblSite"
        Me.lblSite.Size = New System.Drawing.Size(127, 20)
        Me.lblSite.TabIndex = 35
        Me.lblSite.Text = "Select Folder Name :"
        Me.lblSite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDrill
        '
        Me.btnDrill.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnDrill.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDrill.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDrill.Image = CType(resources.GetObject("btnDrill.Image"), System.Drawing.Bitmap)
        Me.btnDrill.Location = New System.Drawing.Point(292, 50)
        Me.btnDrill.Name = "btnDrill"
        Me.btnDrill.Size = New System.Drawing.Size(21, 21)
        Me.btnDrill.TabIndex = 33
        '
        'txtFolder
        '
        Me.txtFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolder.BackColor = System.Drawing.Color.White
        Me.txtFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolder.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolder.ForeColor = System.Drawing.Color.Black
        Me.txtFolder.Location = New System.Drawing.Point(73, 50)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.Size = New System.Drawing.Size(219, 21)
        Me.txtFolder.TabIndex = 0
        Me.txtFolder.Text = ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SlateGray
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(73, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 20)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Name of the site:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSiteName
        '
        Me.TxtSiteName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSiteName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSiteName.Location = New System.Drawing.Point(73, 102)
        Me.TxtSiteName.Name = "TxtSiteName"
        Me.TxtSiteName.Size = New System.Drawing.Size(320, 21)
        Me.TxtSiteName.TabIndex = 1
        Me.TxtSiteName.Text = ""
        '
        'LblTitleWizard
        '
        Me.LblTitleWizard.BackColor = System.Drawing.Color.GhostWhite
        Me.LblTitleWizard.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitleWizard.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitleWizard.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTitleWizard.Location = New System.Drawing.Point(-1, 20)
        Me.LblTitleWizard.Name = "LblTitleWizard"
        Me.LblTitleWizard.Size = New System.Drawing.Size(466, 57)
        Me.LblTitleWizard.TabIndex = 41
        Me.LblTitleWizard.Text = "Welcome ot EaZy FTP Wizard : Click Next to Continue"
        Me.LblTitleWizard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.GhostWhite
        Me.Label3.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.IndianRed
        Me.Label3.Location = New System.Drawing.Point(344, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 23)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "EaZy FTP"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.GhostWhite
        Me.Label5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.IndianRed
        Me.Label5.Location = New System.Drawing.Point(344, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 21)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Wizard..."
        '
        'LblTitle
        '
        Me.LblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Image = CType(resources.GetObject("LblTitle.Image"), System.Drawing.Bitmap)
        Me.LblTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(464, 20)
        Me.LblTitle.TabIndex = 40
        Me.LblTitle.Text = "   Step by Step Connection Wizard *                                       EaZy " & _
            "FTP*"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.White
        Me.BtnClose.Location = New System.Drawing.Point(261, 290)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(62, 21)
        Me.BtnClose.TabIndex = 6
        Me.BtnClose.Text = "&Cancel"
        '
        'BtnNext
        '
        Me.BtnNext.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNext.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNext.ForeColor = System.Drawing.Color.White
        Me.BtnNext.Location = New System.Drawing.Point(197, 290)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(62, 21)
        Me.BtnNext.TabIndex = 5
        Me.BtnNext.Text = "&Next"
        '
        'BtnBack
        '
        Me.BtnBack.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBack.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBack.ForeColor = System.Drawing.Color.White
        Me.BtnBack.Location = New System.Drawing.Point(133, 290)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(62, 21)
        Me.BtnBack.TabIndex = 4
        Me.BtnBack.Text = "&Back"
        '
        'PanTwo
        '
        Me.PanTwo.BackColor = System.Drawing.Color.Gainsboro
        Me.PanTwo.Controls.AddRange(New System.Windows.Forms.Control() {Me.TxtPort, Me.Label7, Me.Label6, Me.TxtSvrAddress})
        Me.PanTwo.Location = New System.Drawing.Point(1, 84)
        Me.PanTwo.Name = "PanTwo"
        Me.PanTwo.Size = New System.Drawing.Size(463, 188)
        Me.PanTwo.TabIndex = 24
        '
        'TxtPort
        '
        Me.TxtPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPort.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPort.Location = New System.Drawing.Point(145, 95)
        Me.TxtPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.TxtPort.Name = "TxtPort"
        Me.TxtPort.Size = New System.Drawing.Size(56, 21)
        Me.TxtPort.TabIndex = 3
        Me.TxtPort.Value = New Decimal(New Integer() {21, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.SlateGray
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(53, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 21)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Port"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SlateGray
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(53, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 21)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Server Address"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSvrAddress
        '
        Me.TxtSvrAddress.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtSvrAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSvrAddress.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSvrAddress.Location = New System.Drawing.Point(145, 71)
        Me.TxtSvrAddress.Name = "TxtSvrAddress"
        Me.TxtSvrAddress.Size = New System.Drawing.Size(287, 21)
        Me.TxtSvrAddress.TabIndex = 2
        Me.TxtSvrAddress.Text = ""
        '
        'PanThree
        '
        Me.PanThree.BackColor = System.Drawing.Color.Gainsboro
        Me.PanThree.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnBrowse, Me.RdAnonymous, Me.RdNormal, Me.TxtServer, Me.Label11, Me.TxtLocal, Me.Label12, Me.ChkMask, Me.Label8, Me.TxtPass, Me.Label4, Me.TxtUser})
        Me.PanThree.Location = New System.Drawing.Point(1, 84)
        Me.PanThree.Name = "PanThree"
        Me.PanThree.Size = New System.Drawing.Size(463, 188)
        Me.PanThree.TabIndex = 25
        '
        'btnBrowse
        '
        Me.btnBrowse.BackColor = System.Drawing.Color.Gainsboro
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBrowse.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Image = CType(resources.GetObject("btnBrowse.Image"), System.Drawing.Bitmap)
        Me.btnBrowse.Location = New System.Drawing.Point(378, 85)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(23, 21)
        Me.btnBrowse.TabIndex = 8
        '
        'RdAnonymous
        '
        Me.RdAnonymous.BackColor = System.Drawing.Color.Gainsboro
        Me.RdAnonymous.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RdAnonymous.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdAnonymous.Location = New System.Drawing.Point(227, 147)
        Me.RdAnonymous.Name = "RdAnonymous"
        Me.RdAnonymous.Size = New System.Drawing.Size(96, 16)
        Me.RdAnonymous.TabIndex = 11
        Me.RdAnonymous.Text = "Anonymous"
        '
        'RdNormal
        '
        Me.RdNormal.BackColor = System.Drawing.Color.Gainsboro
        Me.RdNormal.Checked = True
        Me.RdNormal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RdNormal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdNormal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.RdNormal.Location = New System.Drawing.Point(139, 147)
        Me.RdNormal.Name = "RdNormal"
        Me.RdNormal.Size = New System.Drawing.Size(64, 16)
        Me.RdNormal.TabIndex = 10
        Me.RdNormal.TabStop = True
        Me.RdNormal.Text = "Normal"
        '
        'TxtServer
        '
        Me.TxtServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtServer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtServer.Location = New System.Drawing.Point(143, 111)
        Me.TxtServer.Name = "TxtServer"
        Me.TxtServer.Size = New System.Drawing.Size(233, 21)
        Me.TxtServer.TabIndex = 9
        Me.TxtServer.Text = ""
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.SlateGray
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(71, 111)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 21)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "Server Path       "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtLocal
        '
        Me.TxtLocal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLocal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLocal.Location = New System.Drawing.Point(143, 85)
        Me.TxtLocal.Name = "TxtLocal"
        Me.TxtLocal.Size = New System.Drawing.Size(233, 21)
        Me.TxtLocal.TabIndex = 7
        Me.TxtLocal.Text = ""
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SlateGray
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(71, 85)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 21)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "Local Path          "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkMask
        '
        Me.ChkMask.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkMask.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkMask.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkMask.ForeColor = System.Drawing.Color.Black
        Me.ChkMask.Location = New System.Drawing.Point(378, 61)
        Me.ChkMask.Name = "ChkMask"
        Me.ChkMask.Size = New System.Drawing.Size(53, 16)
        Me.ChkMask.TabIndex = 6
        Me.ChkMask.Text = "Mask Password"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.SlateGray
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(71, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 21)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Password"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPass
        '
        Me.TxtPass.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtPass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPass.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPass.Location = New System.Drawing.Point(143, 58)
        Me.TxtPass.Name = "TxtPass"
        Me.TxtPass.Size = New System.Drawing.Size(233, 21)
        Me.TxtPass.TabIndex = 5
        Me.TxtPass.Text = ""
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SlateGray
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(71, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 21)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "User Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtUser
        '
        Me.TxtUser.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUser.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUser.Location = New System.Drawing.Point(143, 32)
        Me.TxtUser.Name = "TxtUser"
        Me.TxtUser.Size = New System.Drawing.Size(233, 21)
        Me.TxtUser.TabIndex = 4
        Me.TxtUser.Text = ""
        '
        'PanFour
        '
        Me.PanFour.BackColor = System.Drawing.Color.Gainsboro
        Me.PanFour.Controls.AddRange(New System.Windows.Forms.Control() {Me.ChkSave, Me.ChkConnect})
        Me.PanFour.Location = New System.Drawing.Point(1, 84)
        Me.PanFour.Name = "PanFour"
        Me.PanFour.Size = New System.Drawing.Size(463, 188)
        Me.PanFour.TabIndex = 26
        '
        'ChkSave
        '
        Me.ChkSave.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSave.ForeColor = System.Drawing.Color.Black
        Me.ChkSave.Location = New System.Drawing.Point(69, 99)
        Me.ChkSave.Name = "ChkSave"
        Me.ChkSave.Size = New System.Drawing.Size(208, 16)
        Me.ChkSave.TabIndex = 16
        Me.ChkSave.Text = "Save this site to Site Explorer"
        '
        'ChkConnect
        '
        Me.ChkConnect.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkConnect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkConnect.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkConnect.ForeColor = System.Drawing.Color.Black
        Me.ChkConnect.Location = New System.Drawing.Point(69, 74)
        Me.ChkConnect.Name = "ChkConnect"
        Me.ChkConnect.Size = New System.Drawing.Size(321, 16)
        Me.ChkConnect.TabIndex = 15
        Me.ChkConnect.Text = "Connect this site when  wizard gets completed"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(0, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(464, 7)
        Me.Label2.TabIndex = 44
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label9.Location = New System.Drawing.Point(0, 272)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(464, 6)
        Me.Label9.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(0, 278)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(464, 1)
        Me.Label10.TabIndex = 29
        '
        'Wizardfrm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(464, 318)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.Label9, Me.Label2, Me.LblTitle, Me.Label5, Me.Label3, Me.LblTitleWizard, Me.BtnBack, Me.BtnNext, Me.BtnClose, Me.PanOne, Me.PanFour, Me.PanThree, Me.PanTwo})
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Wizardfrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.PanOne.ResumeLayout(False)
        Me.PanTwo.ResumeLayout(False)
        CType(Me.TxtPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanThree.ResumeLayout(False)
        Me.PanFour.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Img As System.Windows.Forms.ImageList
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents BtnBack As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PanOne As System.Windows.Forms.Panel
    Friend WithEvents PanTwo As System.Windows.Forms.Panel
    Friend WithEvents PanThree As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PanFour As System.Windows.Forms.Panel
    Friend WithEvents LblTitleWizard As System.Windows.Forms.Label
    Friend WithEvents TxtSvrAddress As System.Windows.Forms.TextBox
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents TxtPass As System.Windows.Forms.TextBox
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents ChkSave As System.Windows.Forms.CheckBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ChkMask As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtSiteName As System.Windows.Forms.TextBox
    Friend WithEvents TxtPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents TxtLocal As System.Windows.Forms.TextBox
    Friend WithEvents TxtServer As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RdNormal As System.Windows.Forms.RadioButton
    Friend WithEvents RdAnonymous As System.Windows.Forms.RadioButton
    Friend WithEvents btnDrill As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblSite As System.Windows.Forms.Label
    Friend WithEvents ChkConnect As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TV As System.Windows.Forms.TreeView
End Class
