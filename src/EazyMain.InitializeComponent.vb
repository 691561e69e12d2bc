Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EazyMain))
        Me.CmnuMode = New System.Windows.Forms.ContextMenu
        Me.mnuBinary = New System.Windows.Forms.MenuItem
        Me.mnuAscii = New System.Windows.Forms.MenuItem
        Me.mnuAuto = New System.Windows.Forms.MenuItem
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuConnect = New System.Windows.Forms.MenuItem
        Me.mnuDisconnect = New System.Windows.Forms.MenuItem
        Me.mnuFSepOne = New System.Windows.Forms.MenuItem
        Me.mnuReconnect = New System.Windows.Forms.MenuItem
        Me.mnuEaZy = New System.Windows.Forms.MenuItem
        Me.mnuStop = New System.Windows.Forms.MenuItem
        Me.mnuFSepTwo = New System.Windows.Forms.MenuItem
        Me.mnuCWizard = New System.Windows.Forms.MenuItem
        Me.mnuConnectURL = New System.Windows.Forms.MenuItem
        Me.mnuFSepThree = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuSelectAll = New System.Windows.Forms.MenuItem
        Me.mnuInverSelection = New System.Windows.Forms.MenuItem
        Me.mnuESepOne = New System.Windows.Forms.MenuItem
        Me.mnuFind = New System.Windows.Forms.MenuItem
        Me.mnuFindNext = New System.Windows.Forms.MenuItem
        Me.mnuFilter = New System.Windows.Forms.MenuItem
        Me.mnuESepTwo = New System.Windows.Forms.MenuItem
        Me.mnuMakeDir = New System.Windows.Forms.MenuItem
        Me.mnuChangeDir = New System.Windows.Forms.MenuItem
        Me.mnuESepThree = New System.Windows.Forms.MenuItem
        Me.mnuNewEaZy = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuRecentSites = New System.Windows.Forms.MenuItem
        Me.mnuRSites1 = New System.Windows.Forms.MenuItem
        Me.mnuRSites2 = New System.Windows.Forms.MenuItem
        Me.mnuRSites3 = New System.Windows.Forms.MenuItem
        Me.mnuRSites4 = New System.Windows.Forms.MenuItem
        Me.mnuRSites5 = New System.Windows.Forms.MenuItem
        Me.mnuRSites6 = New System.Windows.Forms.MenuItem
        Me.mnuRSites7 = New System.Windows.Forms.MenuItem
        Me.mnuRSites8 = New System.Windows.Forms.MenuItem
        Me.mnuRSites9 = New System.Windows.Forms.MenuItem
        Me.mnuRSites10 = New System.Windows.Forms.MenuItem
        Me.mnuRClear = New System.Windows.Forms.MenuItem
        Me.mnuVSepOne = New System.Windows.Forms.MenuItem
        Me.mnuToolTitle = New System.Windows.Forms.MenuItem
        Me.mnuToolBar = New System.Windows.Forms.MenuItem
        Me.mnuStatus = New System.Windows.Forms.MenuItem
        Me.mnuVSepTwo = New System.Windows.Forms.MenuItem
        Me.mnuFullsreen = New System.Windows.Forms.MenuItem
        Me.mnuConStatus = New System.Windows.Forms.MenuItem
        Me.mnuTools = New System.Windows.Forms.MenuItem
        Me.mnuClearLog = New System.Windows.Forms.MenuItem
        Me.mnuSaveLog = New System.Windows.Forms.MenuItem
        Me.mnuTCopyAll = New System.Windows.Forms.MenuItem
        Me.mnuCopyLog = New System.Windows.Forms.MenuItem
        Me.mnuTSepone = New System.Windows.Forms.MenuItem
        Me.mnuTDownload = New System.Windows.Forms.MenuItem
        Me.mnuTUpload = New System.Windows.Forms.MenuItem
        Me.mnuTSepTwo = New System.Windows.Forms.MenuItem
        Me.mnuOption = New System.Windows.Forms.MenuItem
        Me.mnuBuild = New System.Windows.Forms.MenuItem
        Me.mnuMakeGrp = New System.Windows.Forms.MenuItem
        Me.mnuOpenGrp = New System.Windows.Forms.MenuItem
        Me.mnuDelGrp = New System.Windows.Forms.MenuItem
        Me.mnuBSepOne = New System.Windows.Forms.MenuItem
        Me.mnuMakeSch = New System.Windows.Forms.MenuItem
        Me.mnuEditSch = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuContents = New System.Windows.Forms.MenuItem
        Me.mnuIndex = New System.Windows.Forms.MenuItem
        Me.mnuSearch = New System.Windows.Forms.MenuItem
        Me.mnuHSepOne = New System.Windows.Forms.MenuItem
        Me.mnuRegister = New System.Windows.Forms.MenuItem
        Me.mnuHSepTwo = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.TB = New System.Windows.Forms.ToolBar
        Me.TbrConnect = New System.Windows.Forms.ToolBarButton
        Me.TbrDisconnect = New System.Windows.Forms.ToolBarButton
        Me.TbrReconnect = New System.Windows.Forms.ToolBarButton
        Me.TbrEazyConnect = New System.Windows.Forms.ToolBarButton
        Me.TbrSepOne = New System.Windows.Forms.ToolBarButton
        Me.TbrStop = New System.Windows.Forms.ToolBarButton
        Me.TbrMode = New System.Windows.Forms.ToolBarButton
        Me.Sep2 = New System.Windows.Forms.ToolBarButton
        Me.TbrCustom = New System.Windows.Forms.ToolBarButton
        Me.TbrSchedule = New System.Windows.Forms.ToolBarButton
        Me.Sep1 = New System.Windows.Forms.ToolBarButton
        Me.TbrDownload = New System.Windows.Forms.ToolBarButton
        Me.TbrUpload = New System.Windows.Forms.ToolBarButton
        Me.Sep3 = New System.Windows.Forms.ToolBarButton
        Me.TbrWizard = New System.Windows.Forms.ToolBarButton
        Me.TbrHelp = New System.Windows.Forms.ToolBarButton
        Me.TbrAbout = New System.Windows.Forms.ToolBarButton
        Me.TopImage = New System.Windows.Forms.ImageList(Me.components)
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ServerPan = New System.Windows.Forms.Panel
        Me.BtnClose = New System.Windows.Forms.Button
        Me.ServerTV = New System.Windows.Forms.TreeView
        Me.CSImg = New System.Windows.Forms.ImageList(Me.components)
        Me.LblSTitle = New System.Windows.Forms.Label
        Me.lvserverfiles = New System.Windows.Forms.ListView
        Me.FileName = New System.Windows.Forms.ColumnHeader
        Me.FileSize = New System.Windows.Forms.ColumnHeader
        Me.FileLastAccess = New System.Windows.Forms.ColumnHeader
        Me.Attributes = New System.Windows.Forms.ColumnHeader
        Me.FileOwner = New System.Windows.Forms.ColumnHeader
        Me.FileGroup = New System.Windows.Forms.ColumnHeader
        Me.ServerMenu = New System.Windows.Forms.ContextMenu
        Me.mnuDownload = New System.Windows.Forms.MenuItem
        Me.mnuSList = New System.Windows.Forms.MenuItem
        Me.mnuSSepOne = New System.Windows.Forms.MenuItem
        Me.mnuSMakedir = New System.Windows.Forms.MenuItem
        Me.mnuSChangedir = New System.Windows.Forms.MenuItem
        Me.mnuSRename = New System.Windows.Forms.MenuItem
        Me.mnuSDelete = New System.Windows.Forms.MenuItem
        Me.mnuSMove = New System.Windows.Forms.MenuItem
        Me.mnuSSepTwo = New System.Windows.Forms.MenuItem
        Me.mnuSView = New System.Windows.Forms.MenuItem
        Me.mnuSExecute = New System.Windows.Forms.MenuItem
        Me.mnuSSepThree = New System.Windows.Forms.MenuItem
        Me.mnuSCHMOD = New System.Windows.Forms.MenuItem
        Me.mnuSSort = New System.Windows.Forms.MenuItem
        Me.mnuSAscending = New System.Windows.Forms.MenuItem
        Me.mnuSDescending = New System.Windows.Forms.MenuItem
        Me.mnuSRefresh = New System.Windows.Forms.MenuItem
        Me.mnuSSelectAll = New System.Windows.Forms.MenuItem
        Me.ServerTlbr = New System.Windows.Forms.ToolBar
        Me.tbrSMakeDir = New System.Windows.Forms.ToolBarButton
        Me.tbrSDelDir = New System.Windows.Forms.ToolBarButton
        Me.tbrSChgDir = New System.Windows.Forms.ToolBarButton
        Me.tbrSRefresh = New System.Windows.Forms.ToolBarButton
        Me.tbrSsep1 = New System.Windows.Forms.ToolBarButton
        Me.tbrSDetails = New System.Windows.Forms.ToolBarButton
        Me.CmnuDetails = New System.Windows.Forms.ContextMenu
        Me.mnuLarge = New System.Windows.Forms.MenuItem
        Me.mnuSmall = New System.Windows.Forms.MenuItem
        Me.mnuList = New System.Windows.Forms.MenuItem
        Me.mnuDetails = New System.Windows.Forms.MenuItem
        Me.mnuGridLines = New System.Windows.Forms.MenuItem
        Me.mnuNoLines = New System.Windows.Forms.MenuItem
        Me.tbrSep2 = New System.Windows.Forms.ToolBarButton
        Me.tbrExecute = New System.Windows.Forms.ToolBarButton
        Me.tbrFind = New System.Windows.Forms.ToolBarButton
        Me.tbrSFilter = New System.Windows.Forms.ToolBarButton
        Me.SubImg = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnSUP = New System.Windows.Forms.Button
        Me.TxtServerpath = New System.Windows.Forms.TextBox
        Me.btnServertDrill = New System.Windows.Forms.Button
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.ClientPan = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.LblCTitle = New System.Windows.Forms.Label
        Me.ClientTV = New System.Windows.Forms.TreeView
        Me.LVClient = New System.Windows.Forms.ListView
        Me.CFileName = New System.Windows.Forms.ColumnHeader
        Me.CFileSize = New System.Windows.Forms.ColumnHeader
        Me.CFileDate = New System.Windows.Forms.ColumnHeader
        Me.CFileTime = New System.Windows.Forms.ColumnHeader
        Me.ClientMenu = New System.Windows.Forms.ContextMenu
        Me.mnuUpload = New System.Windows.Forms.MenuItem
        Me.mnuCList = New System.Windows.Forms.MenuItem
        Me.mnuCSepOne = New System.Windows.Forms.MenuItem
        Me.mnuCChgDir = New System.Windows.Forms.MenuItem
        Me.mnuCMakeDir = New System.Windows.Forms.MenuItem
        Me.mnuCRename = New System.Windows.Forms.MenuItem
        Me.mnuCDelete = New System.Windows.Forms.MenuItem
        Me.mnuCSepTwo = New System.Windows.Forms.MenuItem
        Me.mnuCView = New System.Windows.Forms.MenuItem
        Me.mnuCExecute = New System.Windows.Forms.MenuItem
        Me.mnuCSepThree = New System.Windows.Forms.MenuItem
        Me.mnuCSort = New System.Windows.Forms.MenuItem
        Me.mnuCAscending = New System.Windows.Forms.MenuItem
        Me.mnuCDescending = New System.Windows.Forms.MenuItem
        Me.mnuCRefresh = New System.Windows.Forms.MenuItem
        Me.mnuCSelectAll = New System.Windows.Forms.MenuItem
        Me.ClientTlbr = New System.Windows.Forms.ToolBar
        Me.tbrCMakeDir = New System.Windows.Forms.ToolBarButton
        Me.tbrCDelDir = New System.Windows.Forms.ToolBarButton
        Me.tbrCChgDir = New System.Windows.Forms.ToolBarButton
        Me.tbrCRefresh = New System.Windows.Forms.ToolBarButton
        Me.tbrCsep1 = New System.Windows.Forms.ToolBarButton
        Me.tbrCDetails = New System.Windows.Forms.ToolBarButton
        Me.tbrCsep2 = New System.Windows.Forms.ToolBarButton
        Me.tbrCExecute = New System.Windows.Forms.ToolBarButton
        Me.tbrCFind = New System.Windows.Forms.ToolBarButton
        Me.tbrCFilter = New System.Windows.Forms.ToolBarButton
        Me.TxtPan = New System.Windows.Forms.Panel
        Me.btnCUP = New System.Windows.Forms.Button
        Me.btnClientDrill = New System.Windows.Forms.Button
        Me.TxtClientPath = New System.Windows.Forms.TextBox
        Me.QuickPan = New System.Windows.Forms.Panel
        Me.CmbHostAddress = New System.Windows.Forms.ComboBox
        Me.BtnQuickConnect = New System.Windows.Forms.Button
        Me.TxtPort = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtPwd = New System.Windows.Forms.TextBox
        Me.TxtUser = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.LblLogQue = New System.Windows.Forms.Label
        Me.PicConGif = New System.Windows.Forms.PictureBox
        Me.LblConStatus = New System.Windows.Forms.Label
        Me.LblQueStatus = New System.Windows.Forms.Label
        Me.LblTransfered = New System.Windows.Forms.Label
        Me.LblTab = New System.Windows.Forms.Label
        Me.LblBack = New System.Windows.Forms.Label
        Me.BottomPan = New System.Windows.Forms.Panel
        Me.rtbMessages = New System.Windows.Forms.RichTextBox
        Me.LogMenu = New System.Windows.Forms.ContextMenu
        Me.mnuLClear = New System.Windows.Forms.MenuItem
        Me.mnuLSave = New System.Windows.Forms.MenuItem
        Me.mnuLCopy = New System.Windows.Forms.MenuItem
        Me.mnuLCopyAll = New System.Windows.Forms.MenuItem
        Me.SpltLogQue = New System.Windows.Forms.Splitter
        Me.LVTransfered = New System.Windows.Forms.ListView
        Me.TransFileName = New System.Windows.Forms.ColumnHeader
        Me.TransFileSize = New System.Windows.Forms.ColumnHeader
        Me.TransFilePath = New System.Windows.Forms.ColumnHeader
        Me.TransTime = New System.Windows.Forms.ColumnHeader
        Me.QueueMenu = New System.Windows.Forms.ContextMenu
        Me.mnutransferque = New System.Windows.Forms.MenuItem
        Me.mnuremoveque = New System.Windows.Forms.MenuItem
        Me.mnuRemoveallque = New System.Windows.Forms.MenuItem
        Me.mnuQSepOne = New System.Windows.Forms.MenuItem
        Me.mnuQCreateGrp = New System.Windows.Forms.MenuItem
        Me.mnuQOpenGrp = New System.Windows.Forms.MenuItem
        Me.LVQueue = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.StatusPan = New System.Windows.Forms.Panel
        Me.LblPercent = New System.Windows.Forms.Label
        Me.WinPlayer = New AxMediaPlayer.AxMediaPlayer
        Me.PBar = New AxMSComctlLib.AxProgressBar
        Me.LblMode = New System.Windows.Forms.Label
        Me.lblTransfer = New System.Windows.Forms.Label
        Me.lblstatus = New System.Windows.Forms.Label
        Me.schTimer = New System.Windows.Forms.Timer(Me.components)
        Me.EaZyFTPhlp = New System.Windows.Forms.HelpProvider
        Me.ReconnectTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ntfSystemInfo = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.IconMenu = New System.Windows.Forms.ContextMenu
        Me.mnuIExecute = New System.Windows.Forms.MenuItem
        Me.mnuIConnect = New System.Windows.Forms.MenuItem
        Me.mnuIDisconnect = New System.Windows.Forms.MenuItem
        Me.mnuISchedule = New System.Windows.Forms.MenuItem
        Me.mnuIStatus = New System.Windows.Forms.MenuItem
        Me.mnuISepOne = New System.Windows.Forms.MenuItem
        Me.mnuIAbout = New System.Windows.Forms.MenuItem
        Me.mnuIHelp = New System.Windows.Forms.MenuItem
        Me.mnuISepTwo = New System.Windows.Forms.MenuItem
        Me.mnuIRegister = New System.Windows.Forms.MenuItem
        Me.mnuIExit = New System.Windows.Forms.MenuItem
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ServerPan.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ClientPan.SuspendLayout()
        Me.TxtPan.SuspendLayout()
        Me.QuickPan.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.BottomPan.SuspendLayout()
        Me.StatusPan.SuspendLayout()
        CType(Me.WinPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmnuMode
        '
        Me.CmnuMode.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuBinary, Me.mnuAscii, Me.mnuAuto})
        '
        'mnuBinary
        '
        Me.mnuBinary.Index = 0
        Me.mnuBinary.OwnerDraw = True
        Me.mnuBinary.Text = "&Binary Mode"
        '
        'mnuAscii
        '
        Me.mnuAscii.Index = 1
        Me.mnuAscii.OwnerDraw = True
        Me.mnuAscii.Text = "Ascii Mode"
        '
        'mnuAuto
        '
        Me.mnuAuto.Checked = True
        Me.mnuAuto.Index = 2
        Me.mnuAuto.OwnerDraw = True
        Me.mnuAuto.Text = "&Auto"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuTools, Me.mnuBuild, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuConnect, Me.mnuDisconnect, Me.mnuFSepOne, Me.mnuReconnect, Me.mnuEaZy, Me.mnuStop, Me.mnuFSepTwo, Me.mnuCWizard, Me.mnuConnectURL, Me.mnuFSepThree, Me.mnuExit})
        Me.mnuFile.OwnerDraw = True
        Me.mnuFile.Text = "&File"
        '
        'mnuConnect
        '
        Me.mnuConnect.Index = 0
        Me.mnuConnect.OwnerDraw = True
        Me.mnuConnect.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuConnect.Text = "&Connect"
        '
        'mnuDisconnect
        '
        Me.mnuDisconnect.Index = 1
        Me.mnuDisconnect.OwnerDraw = True
        Me.mnuDisconnect.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        Me.mnuDisconnect.Text = "&Disconnect"
        '
        'mnuFSepOne
        '
        Me.mnuFSepOne.Index = 2
        Me.mnuFSepOne.OwnerDraw = True
        Me.mnuFSepOne.Text = "-"
        '
        'mnuReconnect
        '
        Me.mnuReconnect.Index = 3
        Me.mnuReconnect.OwnerDraw = True
        Me.mnuReconnect.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuReconnect.Text = "&Reconnect"
        '
        'mnuEaZy
        '
        Me.mnuEaZy.Index = 4
        Me.mnuEaZy.OwnerDraw = True
        Me.mnuEaZy.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.mnuEaZy.Text = "&EaZy Connect"
        '
        'mnuStop
        '
        Me.mnuStop.Index = 5
        Me.mnuStop.OwnerDraw = True
        Me.mnuStop.Text = "&Stop"
        '
        'mnuFSepTwo
        '
        Me.mnuFSepTwo.Index = 6
        Me.mnuFSepTwo.OwnerDraw = True
        Me.mnuFSepTwo.Text = "-"
        '
        'mnuCWizard
        '
        Me.mnuCWizard.Index = 7
        Me.mnuCWizard.OwnerDraw = True
        Me.mnuCWizard.Text = "&Connection Wizard"
        '
        'mnuConnectURL
        '
        Me.mnuConnectURL.Index = 8
        Me.mnuConnectURL.OwnerDraw = True
        Me.mnuConnectURL.Text = "Connect to URL"
        '
        'mnuFSepThree
        '
        Me.mnuFSepThree.Index = 9
        Me.mnuFSepThree.OwnerDraw = True
        Me.mnuFSepThree.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 10
        Me.mnuExit.OwnerDraw = True
        Me.mnuExit.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        Me.mnuExit.Text = "&Exit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSelectAll, Me.mnuInverSelection, Me.mnuESepOne, Me.mnuFind, Me.mnuFindNext, Me.mnuFilter, Me.mnuESepTwo, Me.mnuMakeDir, Me.mnuChangeDir, Me.mnuESepThree, Me.mnuNewEaZy})
        Me.mnuEdit.OwnerDraw = True
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Index = 0
        Me.mnuSelectAll.OwnerDraw = True
        Me.mnuSelectAll.Text = "&Select All"
        '
        'mnuInverSelection
        '
        Me.mnuInverSelection.Index = 1
        Me.mnuInverSelection.OwnerDraw = True
        Me.mnuInverSelection.Text = "&Invert Selection"
        '
        'mnuESepOne
        '
        Me.mnuESepOne.Index = 2
        Me.mnuESepOne.OwnerDraw = True
        Me.mnuESepOne.Text = "-"
        '
        'mnuFind
        '
        Me.mnuFind.Index = 3
        Me.mnuFind.OwnerDraw = True
        Me.mnuFind.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.mnuFind.Text = "&Find"
        '
        'mnuFindNext
        '
        Me.mnuFindNext.Index = 4
        Me.mnuFindNext.OwnerDraw = True
        Me.mnuFindNext.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.mnuFindNext.Text = "Find &Next"
        '
        'mnuFilter
        '
        Me.mnuFilter.Index = 5
        Me.mnuFilter.OwnerDraw = True
        Me.mnuFilter.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.mnuFilter.Text = "Fil&ter"
        '
        'mnuESepTwo
        '
        Me.mnuESepTwo.Index = 6
        Me.mnuESepTwo.OwnerDraw = True
        Me.mnuESepTwo.Text = "-"
        '
        'mnuMakeDir
        '
        Me.mnuMakeDir.Index = 7
        Me.mnuMakeDir.OwnerDraw = True
        Me.mnuMakeDir.Text = "&Make Directory"
        '
        'mnuChangeDir
        '
        Me.mnuChangeDir.Index = 8
        Me.mnuChangeDir.OwnerDraw = True
        Me.mnuChangeDir.Text = "&Change Directory"
        '
        'mnuESepThree
        '
        Me.mnuESepThree.Index = 9
        Me.mnuESepThree.OwnerDraw = True
        Me.mnuESepThree.Text = "-"
        '
        'mnuNewEaZy
        '
        Me.mnuNewEaZy.Index = 10
        Me.mnuNewEaZy.OwnerDraw = True
        Me.mnuNewEaZy.Text = "New EaZy FTP"
        '
        'mnuView
        '
        Me.mnuView.Index = 2
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRecentSites, Me.mnuVSepOne, Me.mnuToolTitle, Me.mnuToolBar, Me.mnuStatus, Me.mnuVSepTwo, Me.mnuFullsreen, Me.mnuConStatus})
        Me.mnuView.OwnerDraw = True
        Me.mnuView.Text = "&View"
        '
        'mnuRecentSites
        '
        Me.mnuRecentSites.Index = 0
        Me.mnuRecentSites.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRSites1, Me.mnuRSites2, Me.mnuRSites3, Me.mnuRSites4, Me.mnuRSites5, Me.mnuRSites6, Me.mnuRSites7, Me.mnuRSites8, Me.mnuRSites9, Me.mnuRSites10, Me.mnuRClear})
        Me.mnuRecentSites.OwnerDraw = True
        Me.mnuRecentSites.Text = "Recent Sites"
        '
        'mnuRSites1
        '
        Me.mnuRSites1.Index = 0
        Me.mnuRSites1.OwnerDraw = True
        Me.mnuRSites1.Text = "Recent Sites1"
        Me.mnuRSites1.Visible = False
        '
        'mnuRSites2
        '
        Me.mnuRSites2.Index = 1
        Me.mnuRSites2.OwnerDraw = True
        Me.mnuRSites2.Text = "Recent Sites2"
        Me.mnuRSites2.Visible = False
        '
        'mnuRSites3
        '
        Me.mnuRSites3.Index = 2
        Me.mnuRSites3.OwnerDraw = True
        Me.mnuRSites3.Text = "Recent Sites3"
        Me.mnuRSites3.Visible = False
        '
        'mnuRSites4
        '
        Me.mnuRSites4.Index = 3
        Me.mnuRSites4.OwnerDraw = True
        Me.mnuRSites4.Text = "Recent Sites4"
        Me.mnuRSites4.Visible = False
        '
        'mnuRSites5
        '
        Me.mnuRSites5.Index = 4
        Me.mnuRSites5.OwnerDraw = True
        Me.mnuRSites5.Text = "Recent Sites5"
        Me.mnuRSites5.Visible = False
        '
        'mnuRSites6
        '
        Me.mnuRSites6.Index = 5
        Me.mnuRSites6.OwnerDraw = True
        Me.mnuRSites6.Text = "Recent Sites6"
        Me.mnuRSites6.Visible = False
        '
        'mnuRSites7
        '
        Me.mnuRSites7.Index = 6
        Me.mnuRSites7.OwnerDraw = True
        Me.mnuRSites7.Text = "Recent Sites7"
        Me.mnuRSites7.Visible = False
        '
        'mnuRSites8
        '
        Me.mnuRSites8.Index = 7
        Me.mnuRSites8.OwnerDraw = True
        Me.mnuRSites8.Text = "Recent Sites8"
        Me.mnuRSites8.Visible = False
        '
        'mnuRSites9
        '
        Me.mnuRSites9.Index = 8
        Me.mnuRSites9.OwnerDraw = True
        Me.mnuRSites9.Text = "Recent Sites9"
        Me.mnuRSites9.Visible = False
        '
        'mnuRSites10
        '
        Me.mnuRSites10.Index = 9
        Me.mnuRSites10.OwnerDraw = True
        Me.mnuRSites10.Text = "Recent Sites10"
        Me.mnuRSites10.Visible = False
        '
        'mnuRClear
        '
        Me.mnuRClear.Index = 10
        Me.mnuRClear.OwnerDraw = True
        Me.mnuRClear.Text = "Clear Recent Sites"
        '
        'mnuVSepOne
        '
        Me.mnuVSepOne.Index = 1
        Me.mnuVSepOne.OwnerDraw = True
        Me.mnuVSepOne.Text = "-"
        '
        'mnuToolTitle
        '
        Me.mnuToolTitle.Checked = True
        Me.mnuToolTitle.Index = 2
        Me.mnuToolTitle.OwnerDraw = True
        Me.mnuToolTitle.Text = "Tool Title"
        '
        'mnuToolBar
        '
        Me.mnuToolBar.Checked = True
        Me.mnuToolBar.Index = 3
        Me.mnuToolBar.OwnerDraw = True
        Me.mnuToolBar.Text = "&Toolbar"
        '
        'mnuStatus
        '
        Me.mnuStatus.Checked = True
        Me.mnuStatus.Index = 4
        Me.mnuStatus.OwnerDraw = True
        Me.mnuStatus.Text = "Status &Bar"
        '
        'mnuVSepTwo
        '
        Me.mnuVSepTwo.Index = 5
        Me.mnuVSepTwo.OwnerDraw = True
        Me.mnuVSepTwo.Text = "-"
        '
        'mnuFullsreen
        '
        Me.mnuFullsreen.Index = 6
        Me.mnuFullsreen.OwnerDraw = True
        Me.mnuFullsreen.Text = "&Full Screen"
        '
        'mnuConStatus
        '
        Me.mnuConStatus.Index = 7
        Me.mnuConStatus.OwnerDraw = True
        Me.mnuConStatus.Text = "&Status"
        '
        'mnuTools
        '
        Me.mnuTools.Index = 3
        Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuClearLog, Me.mnuSaveLog, Me.mnuTCopyAll, Me.mnuCopyLog, Me.mnuTSepone, Me.mnuTDownload, Me.mnuTUpload, Me.mnuTSepTwo, Me.mnuOption})
        Me.mnuTools.OwnerDraw = True
        Me.mnuTools.Text = "&Tools"
        '
        'mnuClearLog
        '
        Me.mnuClearLog.Index = 0
        Me.mnuClearLog.OwnerDraw = True
        Me.mnuClearLog.Text = "&Clear Log"
        '
        'mnuSaveLog
        '
        Me.mnuSaveLog.Index = 1
        Me.mnuSaveLog.OwnerDraw = True
        Me.mnuSaveLog.Text = "&Save Log"
        '
        'mnuTCopyAll
        '
        Me.mnuTCopyAll.Index = 2
        Me.mnuTCopyAll.OwnerDraw = True
        Me.mnuTCopyAll.Text = "Copy All"
        '
        'mnuCopyLog
        '
        Me.mnuCopyLog.Index = 3
        Me.mnuCopyLog.OwnerDraw = True
        Me.mnuCopyLog.Text = "&Copy Selected"
        '
        'mnuTSepone
        '
        Me.mnuTSepone.Index = 4
        Me.mnuTSepone.OwnerDraw = True
        Me.mnuTSepone.Text = "-"
        '
        'mnuTDownload
        '
        Me.mnuTDownload.Index = 5
        Me.mnuTDownload.OwnerDraw = True
        Me.mnuTDownload.Text = "&Download"
        '
        'mnuTUpload
        '
        Me.mnuTUpload.Index = 6
        Me.mnuTUpload.OwnerDraw = True
        Me.mnuTUpload.Text = "&Upload"
        '
        'mnuTSepTwo
        '
        Me.mnuTSepTwo.Index = 7
        Me.mnuTSepTwo.OwnerDraw = True
        Me.mnuTSepTwo.Text = "-"
        '
        'mnuOption
        '
        Me.mnuOption.Index = 8
        Me.mnuOption.OwnerDraw = True
        Me.mnuOption.Shortcut = System.Windows.Forms.Shortcut.CtrlM
        Me.mnuOption.Text = "Cu&stomize"
        '
        'mnuBuild
        '
        Me.mnuBuild.Index = 4
        Me.mnuBuild.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMakeGrp, Me.mnuOpenGrp, Me.mnuDelGrp, Me.mnuBSepOne, Me.mnuMakeSch, Me.mnuEditSch})
        Me.mnuBuild.OwnerDraw = True
        Me.mnuBuild.Text = "&Build"
        '
        'mnuMakeGrp
        '
        Me.mnuMakeGrp.Index = 0
        Me.mnuMakeGrp.OwnerDraw = True
        Me.mnuMakeGrp.Text = "&Create Group"
        '
        'mnuOpenGrp
        '
        Me.mnuOpenGrp.Index = 1
        Me.mnuOpenGrp.OwnerDraw = True
        Me.mnuOpenGrp.Text = "&Open Group"
        '
        'mnuDelGrp
        '
        Me.mnuDelGrp.Index = 2
        Me.mnuDelGrp.OwnerDraw = True
        Me.mnuDelGrp.Text = "&Delete Group"
        '
        'mnuBSepOne
        '
        Me.mnuBSepOne.Index = 3
        Me.mnuBSepOne.OwnerDraw = True
        Me.mnuBSepOne.Text = "-"
        '
        'mnuMakeSch
        '
        Me.mnuMakeSch.Index = 4
        Me.mnuMakeSch.OwnerDraw = True
        Me.mnuMakeSch.Text = "Ma&ke Schedule"
        '
        'mnuEditSch
        '
        Me.mnuEditSch.Index = 5
        Me.mnuEditSch.OwnerDraw = True
        Me.mnuEditSch.Text = "E&dit Schedule"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 5
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuContents, Me.mnuIndex, Me.mnuSearch, Me.mnuHSepOne, Me.mnuRegister, Me.mnuHSepTwo, Me.mnuAbout})
        Me.mnuHelp.OwnerDraw = True
        Me.mnuHelp.Text = "&Help"
        '
        'mnuContents
        '
        Me.mnuContents.Index = 0
        Me.mnuContents.OwnerDraw = True
        Me.mnuContents.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuContents.Text = "&Contents"
        '
        'mnuIndex
        '
        Me.mnuIndex.Index = 1
        Me.mnuIndex.OwnerDraw = True
        Me.mnuIndex.Text = "&Index"
        '
        'mnuSearch
        '
        Me.mnuSearch.Index = 2
        Me.mnuSearch.OwnerDraw = True
        Me.mnuSearch.Text = "&Search"
        '
        'mnuHSepOne
        '
        Me.mnuHSepOne.Index = 3
        Me.mnuHSepOne.OwnerDraw = True
        Me.mnuHSepOne.Text = "-"
        '
        'mnuRegister
        '
        Me.mnuRegister.Index = 4
        Me.mnuRegister.OwnerDraw = True
        Me.mnuRegister.Text = "&Register EaZyFtp"
        '
        'mnuHSepTwo
        '
        Me.mnuHSepTwo.Index = 5
        Me.mnuHSepTwo.OwnerDraw = True
        Me.mnuHSepTwo.Text = "-"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 6
        Me.mnuAbout.OwnerDraw = True
        Me.mnuAbout.Text = "&About"
        '
        'TB
        '
        Me.TB.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.TB.AutoSize = False
        Me.TB.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TbrConnect, Me.TbrDisconnect, Me.TbrReconnect, Me.TbrEazyConnect, Me.TbrSepOne, Me.TbrStop, Me.TbrMode, Me.Sep2, Me.TbrCustom, Me.TbrSchedule, Me.Sep1, Me.TbrDownload, Me.TbrUpload, Me.Sep3, Me.TbrWizard, Me.TbrHelp, Me.TbrAbout})
        Me.TB.DropDownArrows = True
        Me.TB.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.ImageList = Me.TopImage
        Me.TB.Name = "TB"
        Me.TB.ShowToolTips = True
        Me.TB.Size = New System.Drawing.Size(800, 53)
        Me.TB.TabIndex = 0
        '
        'TbrConnect
        '
        Me.TbrConnect.ImageIndex = 0
        Me.TbrConnect.Text = "Connect"
        Me.TbrConnect.ToolTipText = "Connect"
        '
        'TbrDisconnect
        '
        Me.TbrDisconnect.ImageIndex = 1
        Me.TbrDisconnect.Text = "Disconnect"
        Me.TbrDisconnect.ToolTipText = "Disconnect"
        '
        'TbrReconnect
        '
        Me.TbrReconnect.ImageIndex = 2
        Me.TbrReconnect.Text = "Reconnect"
        Me.TbrReconnect.ToolTipText = "Reconnect"
        '
        'TbrEazyConnect
        '
        Me.TbrEazyConnect.ImageIndex = 3
        Me.TbrEazyConnect.Text = "EaZy Connect"
        Me.TbrEazyConnect.ToolTipText = "EaZy Connect"
        '
        'TbrSepOne
        '
        Me.TbrSepOne.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'TbrStop
        '
        Me.TbrStop.ImageIndex = 13
        Me.TbrStop.Text = "Stop"
        Me.TbrStop.ToolTipText = "Stop"
        '
        'TbrMode
        '
        Me.TbrMode.DropDownMenu = Me.CmnuMode
        Me.TbrMode.ImageIndex = 5
        Me.TbrMode.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.TbrMode.Text = "Mode"
        Me.TbrMode.ToolTipText = "Mode"
        '
        'Sep2
        '
        Me.Sep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'TbrCustom
        '
        Me.TbrCustom.ImageIndex = 6
        Me.TbrCustom.Text = "Customize"
        Me.TbrCustom.ToolTipText = "Cutomize"
        '
        'TbrSchedule
        '
        Me.TbrSchedule.ImageIndex = 7
        Me.TbrSchedule.Text = "Schedule"
        Me.TbrSchedule.ToolTipText = "Schedule"
        '
        'Sep1
        '
        Me.Sep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'TbrDownload
        '
        Me.TbrDownload.ImageIndex = 8
        Me.TbrDownload.Text = "Download"
        Me.TbrDownload.ToolTipText = "Download"
        '
        'TbrUpload
        '
        Me.TbrUpload.ImageIndex = 9
        Me.TbrUpload.Text = "Upload"
        Me.TbrUpload.ToolTipText = "Upload"
        '
        'Sep3
        '
        Me.Sep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'TbrWizard
        '
        Me.TbrWizard.ImageIndex = 10
        Me.TbrWizard.Text = "Wizard"
        Me.TbrWizard.ToolTipText = "Wizard"
        '
        'TbrHelp
        '
        Me.TbrHelp.ImageIndex = 11
        Me.TbrHelp.Text = "Help"
        Me.TbrHelp.ToolTipText = "Help"
        '
        'TbrAbout
        '
        Me.TbrAbout.ImageIndex = 12
        Me.TbrAbout.Text = "About"
        Me.TbrAbout.ToolTipText = "About"
        '
        'TopImage
        '
        Me.TopImage.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.TopImage.ImageSize = New System.Drawing.Size(32, 32)
        Me.TopImage.ImageStream = CType(resources.GetObject("TopImage.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TopImage.TransparentColor = System.Drawing.Color.Transparent
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Gainsboro
        Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Splitter1.Location = New System.Drawing.Point(0, 315)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(800, 6)
        Me.Splitter1.TabIndex = 4
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel3, Me.Splitter2, Me.Panel4})
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 82)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(800, 233)
        Me.Panel2.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.ServerPan, Me.lvserverfiles, Me.ServerTlbr, Me.Panel1})
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(406, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(392, 231)
        Me.Panel3.TabIndex = 2
        '
        'ServerPan
        '
        Me.ServerPan.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.ServerPan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ServerPan.Controls.AddRange(New System.Windows.Forms.Control() {Me.BtnClose, Me.ServerTV, Me.LblSTitle})
        Me.ServerPan.Dock = System.Windows.Forms.DockStyle.Top
        Me.ServerPan.Location = New System.Drawing.Point(0, 50)
        Me.ServerPan.Name = "ServerPan"
        Me.ServerPan.Size = New System.Drawing.Size(392, 165)
        Me.ServerPan.TabIndex = 38
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.BtnClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.SystemColors.Desktop
        Me.BtnClose.Location = New System.Drawing.Point(377, 0)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(13, 14)
        Me.BtnClose.TabIndex = 6
        Me.BtnClose.Text = "X"
        '
        'ServerTV
        '
        Me.ServerTV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ServerTV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ServerTV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ServerTV.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServerTV.ForeColor = System.Drawing.Color.Black
        Me.ServerTV.ImageList = Me.CSImg
        Me.ServerTV.Location = New System.Drawing.Point(0, 14)
        Me.ServerTV.Name = "ServerTV"
        Me.ServerTV.PathSeparator = "/"
        Me.ServerTV.Size = New System.Drawing.Size(392, 149)
        Me.ServerTV.TabIndex = 5
        '
        'CSImg
        '
        Me.CSImg.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.CSImg.ImageSize = New System.Drawing.Size(16, 16)
        Me.CSImg.ImageStream = CType(resources.GetObject("CSImg.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.CSImg.TransparentColor = System.Drawing.Color.Transparent
        '
        'LblSTitle
        '
        Me.LblSTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblSTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSTitle.ForeColor = System.Drawing.Color.White
        Me.LblSTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblSTitle.Location = New System.Drawing.Point(0, -2)
        Me.LblSTitle.Name = "LblSTitle"
        Me.LblSTitle.Size = New System.Drawing.Size(386, 16)
        Me.LblSTitle.TabIndex = 12
        Me.LblSTitle.Text = "* Server Files   :  Select desired folder and view . . . ."
        Me.LblSTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvserverfiles
        '
        Me.lvserverfiles.AllowDrop = True
        Me.lvserverfiles.BackColor = System.Drawing.Color.GhostWhite
        Me.lvserverfiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvserverfiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FileName, Me.FileSize, Me.FileLastAccess, Me.Attributes, Me.FileOwner, Me.FileGroup})
        Me.lvserverfiles.ContextMenu = Me.ServerMenu
        Me.lvserverfiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvserverfiles.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvserverfiles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvserverfiles.FullRowSelect = True
        Me.lvserverfiles.GridLines = True
        Me.lvserverfiles.HideSelection = False
        Me.lvserverfiles.Location = New System.Drawing.Point(0, 50)
        Me.lvserverfiles.Name = "lvserverfiles"
        Me.lvserverfiles.Size = New System.Drawing.Size(392, 181)
        Me.lvserverfiles.SmallImageList = Me.CSImg
        Me.lvserverfiles.TabIndex = 8
        Me.lvserverfiles.View = System.Windows.Forms.View.Details
        '
        'FileName
        '
        Me.FileName.Text = "File Name"
        Me.FileName.Width = 188
        '
        'FileSize
        '
        Me.FileSize.Text = "Size(bytes)"
        '
        'FileLastAccess
        '
        Me.FileLastAccess.Text = "LastAccess"
        '
        'Attributes
        '
        Me.Attributes.Text = "Attributes"
        '
        'FileOwner
        '
        Me.FileOwner.Text = "Owner"
        '
        'FileGroup
        '
        Me.FileGroup.Text = "Group"
        '
        'ServerMenu
        '
        Me.ServerMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDownload, Me.mnuSList, Me.mnuSSepOne, Me.mnuSMakedir, Me.mnuSChangedir, Me.mnuSRename, Me.mnuSDelete, Me.mnuSMove, Me.mnuSSepTwo, Me.mnuSView, Me.mnuSExecute, Me.mnuSSepThree, Me.mnuSCHMOD, Me.mnuSSort, Me.mnuSRefresh, Me.mnuSSelectAll})
        '
        'mnuDownload
        '
        Me.mnuDownload.Index = 0
        Me.mnuDownload.OwnerDraw = True
        Me.mnuDownload.Text = "&Download"
        '
        'mnuSList
        '
        Me.mnuSList.Index = 1
        Me.mnuSList.OwnerDraw = True
        Me.mnuSList.Text = "&Add to List"
        '
        'mnuSSepOne
        '
        Me.mnuSSepOne.Index = 2
        Me.mnuSSepOne.OwnerDraw = True
        Me.mnuSSepOne.Text = "-"
        '
        'mnuSMakedir
        '
        Me.mnuSMakedir.Index = 3
        Me.mnuSMakedir.OwnerDraw = True
        Me.mnuSMakedir.Text = "&Make Directory"
        '
        'mnuSChangedir
        '
        Me.mnuSChangedir.Index = 4
        Me.mnuSChangedir.OwnerDraw = True
        Me.mnuSChangedir.Text = "&Change Directory"
        '
        'mnuSRename
        '
        Me.mnuSRename.Index = 5
        Me.mnuSRename.OwnerDraw = True
        Me.mnuSRename.Text = "Re&name"
        '
        'mnuSDelete
        '
        Me.mnuSDelete.Index = 6
        Me.mnuSDelete.OwnerDraw = True
        Me.mnuSDelete.Text = "Dele&te"
        '
        'mnuSMove
        '
        Me.mnuSMove.Index = 7
        Me.mnuSMove.OwnerDraw = True
        Me.mnuSMove.Text = "M&ove"
        '
        'mnuSSepTwo
        '
        Me.mnuSSepTwo.Index = 8
        Me.mnuSSepTwo.OwnerDraw = True
        Me.mnuSSepTwo.Text = "-"
        '
        'mnuSView
        '
        Me.mnuSView.Index = 9
        Me.mnuSView.OwnerDraw = True
        Me.mnuSView.Text = "&View"
        '
        'mnuSExecute
        '
        Me.mnuSExecute.Index = 10
        Me.mnuSExecute.OwnerDraw = True
        Me.mnuSExecute.Text = "&Execute"
        '
        'mnuSSepThree
        '
        Me.mnuSSepThree.Index = 11
        Me.mnuSSepThree.OwnerDraw = True
        Me.mnuSSepThree.Text = "-"
        '
        'mnuSCHMOD
        '
        Me.mnuSCHMOD.Index = 12
        Me.mnuSCHMOD.OwnerDraw = True
        Me.mnuSCHMOD.Text = "CHMOD"
        '
        'mnuSSort
        '
        Me.mnuSSort.Index = 13
        Me.mnuSSort.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSAscending, Me.mnuSDescending})
        Me.mnuSSort.OwnerDraw = True
        Me.mnuSSort.Text = "&Sort"
        '
        'mnuSAscending
        '
        Me.mnuSAscending.Index = 0
        Me.mnuSAscending.OwnerDraw = True
        Me.mnuSAscending.Text = "&Ascending"
        '
        'mnuSDescending
        '
        Me.mnuSDescending.Index = 1
        Me.mnuSDescending.OwnerDraw = True
        Me.mnuSDescending.Text = "&Descending"
        '
        'mnuSRefresh
        '
        Me.mnuSRefresh.Index = 14
        Me.mnuSRefresh.OwnerDraw = True
        Me.mnuSRefresh.Text = "&Refresh"
        '
        'mnuSSelectAll
        '
        Me.mnuSSelectAll.Index = 15
        Me.mnuSSelectAll.OwnerDraw = True
        Me.mnuSSelectAll.Text = "Select All"
        '
        'ServerTlbr
        '
        Me.ServerTlbr.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ServerTlbr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ServerTlbr.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSMakeDir, Me.tbrSDelDir, Me.tbrSChgDir, Me.tbrSRefresh, Me.tbrSsep1, Me.tbrSDetails, Me.tbrSep2, Me.tbrExecute, Me.tbrFind, Me.tbrSFilter})
        Me.ServerTlbr.ButtonSize = New System.Drawing.Size(25, 15)
        Me.ServerTlbr.Divider = False
        Me.ServerTlbr.DropDownArrows = True
        Me.ServerTlbr.ImageList = Me.SubImg
        Me.ServerTlbr.Location = New System.Drawing.Point(0, 25)
        Me.ServerTlbr.Name = "ServerTlbr"
        Me.ServerTlbr.ShowToolTips = True
        Me.ServerTlbr.Size = New System.Drawing.Size(392, 25)
        Me.ServerTlbr.TabIndex = 36
        '
        'tbrSMakeDir
        '
        Me.tbrSMakeDir.ImageIndex = 0
        Me.tbrSMakeDir.ToolTipText = "Make Directory"
        '
        'tbrSDelDir
        '
        Me.tbrSDelDir.ImageIndex = 1
        Me.tbrSDelDir.ToolTipText = "Delete Directory"
        '
        'tbrSChgDir
        '
        Me.tbrSChgDir.ImageIndex = 2
        Me.tbrSChgDir.ToolTipText = "Change Directory"
        '
        'tbrSRefresh
        '
        Me.tbrSRefresh.ImageIndex = 4
        Me.tbrSRefresh.ToolTipText = "Refresh"
        '
        'tbrSsep1
        '
        Me.tbrSsep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrSDetails
        '
        Me.tbrSDetails.DropDownMenu = Me.CmnuDetails
        Me.tbrSDetails.ImageIndex = 5
        Me.tbrSDetails.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbrSDetails.ToolTipText = "Details"
        '
        'CmnuDetails
        '
        Me.CmnuDetails.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLarge, Me.mnuSmall, Me.mnuList, Me.mnuDetails})
        '
        'mnuLarge
        '
        Me.mnuLarge.Index = 0
        Me.mnuLarge.Text = "Large Icon"
        '
        'mnuSmall
        '
        Me.mnuSmall.Index = 1
        Me.mnuSmall.Text = "Small Icon"
        '
        'mnuList
        '
        Me.mnuList.Index = 2
        Me.mnuList.Text = "List"
        '
        'mnuDetails
        '
        Me.mnuDetails.Index = 3
        Me.mnuDetails.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGridLines, Me.mnuNoLines})
        Me.mnuDetails.Text = "Details"
        '
        'mnuGridLines
        '
        Me.mnuGridLines.Index = 0
        Me.mnuGridLines.Text = "GridLines"
        '
        'mnuNoLines
        '
        Me.mnuNoLines.Index = 1
        Me.mnuNoLines.Text = "No Lines"
        '
        'tbrSep2
        '
        Me.tbrSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrExecute
        '
        Me.tbrExecute.ImageIndex = 3
        Me.tbrExecute.ToolTipText = "Execute"
        '
        'tbrFind
        '
        Me.tbrFind.ImageIndex = 6
        Me.tbrFind.ToolTipText = "Find"
        '
        'tbrSFilter
        '
        Me.tbrSFilter.ImageIndex = 7
        Me.tbrSFilter.ToolTipText = "Filter"
        '
        'SubImg
        '
        Me.SubImg.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.SubImg.ImageSize = New System.Drawing.Size(16, 17)
        Me.SubImg.ImageStream = CType(resources.GetObject("SubImg.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SubImg.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSUP, Me.TxtServerpath, Me.btnServertDrill})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(392, 25)
        Me.Panel1.TabIndex = 33
        '
        'btnSUP
        '
        Me.btnSUP.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnSUP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSUP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSUP.Image = CType(resources.GetObject("btnSUP.Image"), System.Drawing.Bitmap)
        Me.btnSUP.Location = New System.Drawing.Point(368, 1)
        Me.btnSUP.Name = "btnSUP"
        Me.btnSUP.Size = New System.Drawing.Size(21, 21)
        Me.btnSUP.TabIndex = 7
        '
        'TxtServerpath
        '
        Me.TxtServerpath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtServerpath.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.TxtServerpath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtServerpath.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtServerpath.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TxtServerpath.Location = New System.Drawing.Point(1, 1)
        Me.TxtServerpath.Name = "TxtServerpath"
        Me.TxtServerpath.Size = New System.Drawing.Size(344, 21)
        Me.TxtServerpath.TabIndex = 5
        Me.TxtServerpath.Text = ""
        '
        'btnServertDrill
        '
        Me.btnServertDrill.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnServertDrill.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnServertDrill.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnServertDrill.Image = CType(resources.GetObject("btnServertDrill.Image"), System.Drawing.Bitmap)
        Me.btnServertDrill.Location = New System.Drawing.Point(346, 1)
        Me.btnServertDrill.Name = "btnServertDrill"
        Me.btnServertDrill.Size = New System.Drawing.Size(20, 21)
        Me.btnServertDrill.TabIndex = 6
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.Gainsboro
        Me.Splitter2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Splitter2.Location = New System.Drawing.Point(400, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(6, 231)
        Me.Splitter2.TabIndex = 1
        Me.Splitter2.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel4.Controls.AddRange(New System.Windows.Forms.Control() {Me.ClientPan, Me.LVClient, Me.ClientTlbr, Me.TxtPan})
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(400, 231)
        Me.Panel4.TabIndex = 0
        '
        'ClientPan
        '
        Me.ClientPan.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.ClientPan.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button1, Me.LblCTitle, Me.ClientTV})
        Me.ClientPan.Dock = System.Windows.Forms.DockStyle.Top
        Me.ClientPan.Location = New System.Drawing.Point(0, 50)
        Me.ClientPan.Name = "ClientPan"
        Me.ClientPan.Size = New System.Drawing.Size(400, 166)
        Me.ClientPan.TabIndex = 37
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Button1.Location = New System.Drawing.Point(385, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(13, 14)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "X"
        '
        'LblCTitle
        '
        Me.LblCTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblCTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCTitle.ForeColor = System.Drawing.Color.White
        Me.LblCTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCTitle.Location = New System.Drawing.Point(0, -1)
        Me.LblCTitle.Name = "LblCTitle"
        Me.LblCTitle.Size = New System.Drawing.Size(400, 16)
        Me.LblCTitle.TabIndex = 11
        Me.LblCTitle.Text = "* Local Files  :  Select desired folder and view  . . . ."
        Me.LblCTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClientTV
        '
        Me.ClientTV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClientTV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientTV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClientTV.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientTV.ForeColor = System.Drawing.Color.Black
        Me.ClientTV.ImageList = Me.CSImg
        Me.ClientTV.Location = New System.Drawing.Point(1, 16)
        Me.ClientTV.Name = "ClientTV"
        Me.ClientTV.Size = New System.Drawing.Size(399, 149)
        Me.ClientTV.Sorted = True
        Me.ClientTV.TabIndex = 5
        '
        'LVClient
        '
        Me.LVClient.AllowDrop = True
        Me.LVClient.AutoArrange = False
        Me.LVClient.BackColor = System.Drawing.Color.GhostWhite
        Me.LVClient.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVClient.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CFileName, Me.CFileSize, Me.CFileDate, Me.CFileTime})
        Me.LVClient.ContextMenu = Me.ClientMenu
        Me.LVClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVClient.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVClient.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVClient.FullRowSelect = True
        Me.LVClient.GridLines = True
        Me.LVClient.HideSelection = False
        Me.LVClient.Location = New System.Drawing.Point(0, 50)
        Me.LVClient.Name = "LVClient"
        Me.LVClient.Size = New System.Drawing.Size(400, 181)
        Me.LVClient.TabIndex = 4
        Me.LVClient.View = System.Windows.Forms.View.Details
        '
        'CFileName
        '
        Me.CFileName.Text = "File Name"
        Me.CFileName.Width = 200
        '
        'CFileSize
        '
        Me.CFileSize.Text = "Size(bytes)"
        Me.CFileSize.Width = 100
        '
        'CFileDate
        '
        Me.CFileDate.Text = "Date(mm/dd/yy)"
        Me.CFileDate.Width = 100
        '
        'CFileTime
        '
        Me.CFileTime.Text = "Time(hh:mm:ss)"
        Me.CFileTime.Width = 100
        '
        'ClientMenu
        '
        Me.ClientMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUpload, Me.mnuCList, Me.mnuCSepOne, Me.mnuCChgDir, Me.mnuCMakeDir, Me.mnuCRename, Me.mnuCDelete, Me.mnuCSepTwo, Me.mnuCView, Me.mnuCExecute, Me.mnuCSepThree, Me.mnuCSort, Me.mnuCRefresh, Me.mnuCSelectAll})
        '
        'mnuUpload
        '
        Me.mnuUpload.Index = 0
        Me.mnuUpload.OwnerDraw = True
        Me.mnuUpload.Text = "&Upload"
        '
        'mnuCList
        '
        Me.mnuCList.Index = 1
        Me.mnuCList.OwnerDraw = True
        Me.mnuCList.Text = "&Add to List"
        '
        'mnuCSepOne
        '
        Me.mnuCSepOne.Index = 2
        Me.mnuCSepOne.OwnerDraw = True
        Me.mnuCSepOne.Text = "-"
        '
        'mnuCChgDir
        '
        Me.mnuCChgDir.Index = 3
        Me.mnuCChgDir.OwnerDraw = True
        Me.mnuCChgDir.Text = "&Change Dir"
        '
        'mnuCMakeDir
        '
        Me.mnuCMakeDir.Index = 4
        Me.mnuCMakeDir.OwnerDraw = True
        Me.mnuCMakeDir.Text = "&Make Dir"
        '
        'mnuCRename
        '
        Me.mnuCRename.Index = 5
        Me.mnuCRename.OwnerDraw = True
        Me.mnuCRename.Text = "&Rename"
        '
        'mnuCDelete
        '
        Me.mnuCDelete.Index = 6
        Me.mnuCDelete.OwnerDraw = True
        Me.mnuCDelete.Text = "&Delete"
        '
        'mnuCSepTwo
        '
        Me.mnuCSepTwo.Index = 7
        Me.mnuCSepTwo.OwnerDraw = True
        Me.mnuCSepTwo.Text = "-"
        '
        'mnuCView
        '
        Me.mnuCView.Index = 8
        Me.mnuCView.OwnerDraw = True
        Me.mnuCView.Text = "&View"
        '
        'mnuCExecute
        '
        Me.mnuCExecute.Index = 9
        Me.mnuCExecute.OwnerDraw = True
        Me.mnuCExecute.Text = "&Execute"
        '
        'mnuCSepThree
        '
        Me.mnuCSepThree.Index = 10
        Me.mnuCSepThree.OwnerDraw = True
        Me.mnuCSepThree.Text = "-"
        '
        'mnuCSort
        '
        Me.mnuCSort.Index = 11
        Me.mnuCSort.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCAscending, Me.mnuCDescending})
        Me.mnuCSort.OwnerDraw = True
        Me.mnuCSort.Text = "&Sort"
        '
        'mnuCAscending
        '
        Me.mnuCAscending.Index = 0
        Me.mnuCAscending.OwnerDraw = True
        Me.mnuCAscending.Text = "&Ascending"
        '
        'mnuCDescending
        '
        Me.mnuCDescending.Index = 1
        Me.mnuCDescending.OwnerDraw = True
        Me.mnuCDescending.Text = "&Descending"
        '
        'mnuCRefresh
        '
        Me.mnuCRefresh.Index = 12
        Me.mnuCRefresh.OwnerDraw = True
        Me.mnuCRefresh.Text = "Refresh"
        '
        'mnuCSelectAll
        '
        Me.mnuCSelectAll.Index = 13
        Me.mnuCSelectAll.OwnerDraw = True
        Me.mnuCSelectAll.Text = "Select All"
        '
        'ClientTlbr
        '
        Me.ClientTlbr.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ClientTlbr.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientTlbr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClientTlbr.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrCMakeDir, Me.tbrCDelDir, Me.tbrCChgDir, Me.tbrCRefresh, Me.tbrCsep1, Me.tbrCDetails, Me.tbrCsep2, Me.tbrCExecute, Me.tbrCFind, Me.tbrCFilter})
        Me.ClientTlbr.ButtonSize = New System.Drawing.Size(25, 15)
        Me.ClientTlbr.Divider = False
        Me.ClientTlbr.DropDownArrows = True
        Me.ClientTlbr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientTlbr.ImageList = Me.SubImg
        Me.ClientTlbr.Location = New System.Drawing.Point(0, 25)
        Me.ClientTlbr.Name = "ClientTlbr"
        Me.ClientTlbr.ShowToolTips = True
        Me.ClientTlbr.Size = New System.Drawing.Size(400, 25)
        Me.ClientTlbr.TabIndex = 3
        Me.ClientTlbr.Wrappable = False
        '
        'tbrCMakeDir
        '
        Me.tbrCMakeDir.ImageIndex = 0
        Me.tbrCMakeDir.ToolTipText = "MakeDirectory"
        '
        'tbrCDelDir
        '
        Me.tbrCDelDir.ImageIndex = 1
        Me.tbrCDelDir.ToolTipText = "DeleteDirectory"
        '
        'tbrCChgDir
        '
        Me.tbrCChgDir.ImageIndex = 2
        Me.tbrCChgDir.ToolTipText = "Change Directory"
        '
        'tbrCRefresh
        '
        Me.tbrCRefresh.ImageIndex = 4
        Me.tbrCRefresh.ToolTipText = "Refresh"
        '
        'tbrCsep1
        '
        Me.tbrCsep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrCDetails
        '
        Me.tbrCDetails.DropDownMenu = Me.CmnuDetails
        Me.tbrCDetails.ImageIndex = 5
        Me.tbrCDetails.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbrCDetails.ToolTipText = "Details"
        '
        'tbrCsep2
        '
        Me.tbrCsep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrCExecute
        '
        Me.tbrCExecute.ImageIndex = 3
        Me.tbrCExecute.ToolTipText = "Execute"
        '
        'tbrCFind
        '
        Me.tbrCFind.ImageIndex = 6
        Me.tbrCFind.ToolTipText = "Find"
        '
        'tbrCFilter
        '
        Me.tbrCFilter.ImageIndex = 7
        Me.tbrCFilter.ToolTipText = "Filter"
        '
        'TxtPan
        '
        Me.TxtPan.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.TxtPan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPan.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCUP, Me.btnClientDrill, Me.TxtClientPath})
        Me.TxtPan.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtPan.Name = "TxtPan"
        Me.TxtPan.Size = New System.Drawing.Size(400, 25)
        Me.TxtPan.TabIndex = 32
        '
        'btnCUP
        '
        Me.btnCUP.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCUP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCUP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCUP.Image = CType(resources.GetObject("btnCUP.Image"), System.Drawing.Bitmap)
        Me.btnCUP.Location = New System.Drawing.Point(376, 1)
        Me.btnCUP.Name = "btnCUP"
        Me.btnCUP.Size = New System.Drawing.Size(21, 21)
        Me.btnCUP.TabIndex = 2
        '
        'btnClientDrill
        '
        Me.btnClientDrill.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnClientDrill.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClientDrill.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClientDrill.Image = CType(resources.GetObject("btnClientDrill.Image"), System.Drawing.Bitmap)
        Me.btnClientDrill.Location = New System.Drawing.Point(353, 1)
        Me.btnClientDrill.Name = "btnClientDrill"
        Me.btnClientDrill.Size = New System.Drawing.Size(21, 21)
        Me.btnClientDrill.TabIndex = 1
        '
        'TxtClientPath
        '
        Me.TxtClientPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtClientPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.TxtClientPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtClientPath.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClientPath.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TxtClientPath.Location = New System.Drawing.Point(1, 1)
        Me.TxtClientPath.Name = "TxtClientPath"
        Me.TxtClientPath.Size = New System.Drawing.Size(351, 21)
        Me.TxtClientPath.TabIndex = 1
        Me.TxtClientPath.Text = ""
        '
        'QuickPan
        '
        Me.QuickPan.BackColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.QuickPan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QuickPan.Controls.AddRange(New System.Windows.Forms.Control() {Me.CmbHostAddress, Me.BtnQuickConnect, Me.TxtPort, Me.Label4, Me.Label3, Me.Label2, Me.Label1, Me.TxtPwd, Me.TxtUser, Me.Label5})
        Me.QuickPan.Dock = System.Windows.Forms.DockStyle.Top
        Me.QuickPan.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuickPan.Location = New System.Drawing.Point(0, 53)
        Me.QuickPan.Name = "QuickPan"
        Me.QuickPan.Size = New System.Drawing.Size(800, 29)
        Me.QuickPan.TabIndex = 1
        '
        'CmbHostAddress
        '
        Me.CmbHostAddress.Location = New System.Drawing.Point(96, 3)
        Me.CmbHostAddress.Name = "CmbHostAddress"
        Me.CmbHostAddress.Size = New System.Drawing.Size(156, 21)
        Me.CmbHostAddress.TabIndex = 1
        '
        'BtnQuickConnect
        '
        Me.BtnQuickConnect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnQuickConnect.BackColor = System.Drawing.Color.Gainsboro
        Me.BtnQuickConnect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnQuickConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQuickConnect.Image = CType(resources.GetObject("BtnQuickConnect.Image"), System.Drawing.Bitmap)
        Me.BtnQuickConnect.Location = New System.Drawing.Point(763, 0)
        Me.BtnQuickConnect.Name = "BtnQuickConnect"
        Me.BtnQuickConnect.Size = New System.Drawing.Size(35, 26)
        Me.BtnQuickConnect.TabIndex = 5
        '
        'TxtPort
        '
        Me.TxtPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPort.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPort.Location = New System.Drawing.Point(721, 4)
        Me.TxtPort.Name = "TxtPort"
        Me.TxtPort.Size = New System.Drawing.Size(39, 21)
        Me.TxtPort.TabIndex = 4
        Me.TxtPort.Text = ""
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gainsboro
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(689, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 14)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Port"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(473, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 14)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Password"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(257, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "User Name"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(4, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Host Address"
        '
        'TxtPwd
        '
        Me.TxtPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPwd.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPwd.Location = New System.Drawing.Point(540, 4)
        Me.TxtPwd.MaxLength = 25
        Me.TxtPwd.Name = "TxtPwd"
        Me.TxtPwd.PasswordChar = ChrW(42)
        Me.TxtPwd.Size = New System.Drawing.Size(145, 21)
        Me.TxtPwd.TabIndex = 3
        Me.TxtPwd.Text = ""
        '
        'TxtUser
        '
        Me.TxtUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUser.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUser.Location = New System.Drawing.Point(333, 4)
        Me.TxtUser.Name = "TxtUser"
        Me.TxtUser.Size = New System.Drawing.Size(134, 21)
        Me.TxtUser.TabIndex = 2
        Me.TxtUser.Text = ""
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gainsboro
        Me.Label5.Location = New System.Drawing.Point(1, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(772, 25)
        Me.Label5.TabIndex = 7
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblLogQue, Me.PicConGif, Me.LblConStatus, Me.LblQueStatus, Me.LblTransfered, Me.LblTab, Me.LblBack})
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel6.Location = New System.Drawing.Point(0, 321)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(800, 25)
        Me.Panel6.TabIndex = 7
        '
        'LblLogQue
        '
        Me.LblLogQue.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblLogQue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLogQue.ForeColor = System.Drawing.Color.White
        Me.LblLogQue.Location = New System.Drawing.Point(420, 2)
        Me.LblLogQue.Name = "LblLogQue"
        Me.LblLogQue.Size = New System.Drawing.Size(138, 19)
        Me.LblLogQue.TabIndex = 17
        Me.LblLogQue.Text = "Log / Queue"
        Me.LblLogQue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicConGif
        '
        Me.PicConGif.BackColor = System.Drawing.Color.Linen
        Me.PicConGif.Image = CType(resources.GetObject("PicConGif.Image"), System.Drawing.Bitmap)
        Me.PicConGif.Location = New System.Drawing.Point(560, 18)
        Me.PicConGif.Name = "PicConGif"
        Me.PicConGif.Size = New System.Drawing.Size(237, 7)
        Me.PicConGif.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicConGif.TabIndex = 20
        Me.PicConGif.TabStop = False
        '
        'LblConStatus
        '
        Me.LblConStatus.BackColor = System.Drawing.Color.Gainsboro
        Me.LblConStatus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LblConStatus.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConStatus.ForeColor = System.Drawing.Color.Black
        Me.LblConStatus.Image = CType(resources.GetObject("LblConStatus.Image"), System.Drawing.Bitmap)
        Me.LblConStatus.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LblConStatus.Location = New System.Drawing.Point(0, 2)
        Me.LblConStatus.Name = "LblConStatus"
        Me.LblConStatus.Size = New System.Drawing.Size(139, 19)
        Me.LblConStatus.TabIndex = 14
        Me.LblConStatus.Text = "Connection Status"
        Me.LblConStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblQueStatus
        '
        Me.LblQueStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblQueStatus.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQueStatus.ForeColor = System.Drawing.Color.White
        Me.LblQueStatus.Image = CType(resources.GetObject("LblQueStatus.Image"), System.Drawing.Bitmap)
        Me.LblQueStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblQueStatus.Location = New System.Drawing.Point(140, 2)
        Me.LblQueStatus.Name = "LblQueStatus"
        Me.LblQueStatus.Size = New System.Drawing.Size(139, 19)
        Me.LblQueStatus.TabIndex = 15
        Me.LblQueStatus.Text = "Queue Status"
        Me.LblQueStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTransfered
        '
        Me.LblTransfered.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTransfered.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTransfered.ForeColor = System.Drawing.Color.White
        Me.LblTransfered.Image = CType(resources.GetObject("LblTransfered.Image"), System.Drawing.Bitmap)
        Me.LblTransfered.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblTransfered.Location = New System.Drawing.Point(280, 2)
        Me.LblTransfered.Name = "LblTransfered"
        Me.LblTransfered.Size = New System.Drawing.Size(139, 19)
        Me.LblTransfered.TabIndex = 16
        Me.LblTransfered.Text = "Transfered"
        Me.LblTransfered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTab
        '
        Me.LblTab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTab.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTab.ForeColor = System.Drawing.Color.White
        Me.LblTab.Location = New System.Drawing.Point(560, 2)
        Me.LblTab.Name = "LblTab"
        Me.LblTab.Size = New System.Drawing.Size(237, 19)
        Me.LblTab.TabIndex = 19
        Me.LblTab.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblBack
        '
        Me.LblBack.BackColor = System.Drawing.Color.Gainsboro
        Me.LblBack.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBack.ForeColor = System.Drawing.Color.Black
        Me.LblBack.Location = New System.Drawing.Point(-1, 24)
        Me.LblBack.Name = "LblBack"
        Me.LblBack.Size = New System.Drawing.Size(560, 13)
        Me.LblBack.TabIndex = 18
        '
        'BottomPan
        '
        Me.BottomPan.BackColor = System.Drawing.Color.Linen
        Me.BottomPan.Controls.AddRange(New System.Windows.Forms.Control() {Me.rtbMessages, Me.SpltLogQue, Me.LVTransfered, Me.LVQueue})
        Me.BottomPan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomPan.Location = New System.Drawing.Point(0, 346)
        Me.BottomPan.Name = "BottomPan"
        Me.BottomPan.Size = New System.Drawing.Size(800, 167)
        Me.BottomPan.TabIndex = 0
        '
        'rtbMessages
        '
        Me.rtbMessages.BackColor = System.Drawing.Color.GhostWhite
        Me.rtbMessages.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbMessages.ContextMenu = Me.LogMenu
        Me.rtbMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbMessages.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbMessages.Name = "rtbMessages"
        Me.rtbMessages.ReadOnly = True
        Me.rtbMessages.Size = New System.Drawing.Size(793, 167)
        Me.rtbMessages.TabIndex = 6
        Me.rtbMessages.Text = ""
        '
        'LogMenu
        '
        Me.LogMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLClear, Me.mnuLSave, Me.mnuLCopy, Me.mnuLCopyAll})
        '
        'mnuLClear
        '
        Me.mnuLClear.Index = 0
        Me.mnuLClear.OwnerDraw = True
        Me.mnuLClear.Text = "Clear Log"
        '
        'mnuLSave
        '
        Me.mnuLSave.Index = 1
        Me.mnuLSave.OwnerDraw = True
        Me.mnuLSave.Text = "Save Log"
        '
        'mnuLCopy
        '
        Me.mnuLCopy.Index = 2
        Me.mnuLCopy.OwnerDraw = True
        Me.mnuLCopy.Text = "Copy Selected"
        '
        'mnuLCopyAll
        '
        Me.mnuLCopyAll.Index = 3
        Me.mnuLCopyAll.OwnerDraw = True
        Me.mnuLCopyAll.Text = "Copy All"
        '
        'SpltLogQue
        '
        Me.SpltLogQue.BackColor = System.Drawing.Color.Gainsboro
        Me.SpltLogQue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SpltLogQue.Dock = System.Windows.Forms.DockStyle.Right
        Me.SpltLogQue.Location = New System.Drawing.Point(793, 0)
        Me.SpltLogQue.Name = "SpltLogQue"
        Me.SpltLogQue.Size = New System.Drawing.Size(7, 167)
        Me.SpltLogQue.TabIndex = 37
        Me.SpltLogQue.TabStop = False
        Me.SpltLogQue.Visible = False
        '
        'LVTransfered
        '
        Me.LVTransfered.BackColor = System.Drawing.Color.GhostWhite
        Me.LVTransfered.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LVTransfered.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TransFileName, Me.TransFileSize, Me.TransFilePath, Me.TransTime})
        Me.LVTransfered.ContextMenu = Me.QueueMenu
        Me.LVTransfered.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVTransfered.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVTransfered.FullRowSelect = True
        Me.LVTransfered.GridLines = True
        Me.LVTransfered.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVTransfered.HoverSelection = True
        Me.LVTransfered.Name = "LVTransfered"
        Me.LVTransfered.Size = New System.Drawing.Size(800, 167)
        Me.LVTransfered.SmallImageList = Me.CSImg
        Me.LVTransfered.TabIndex = 36
        Me.LVTransfered.View = System.Windows.Forms.View.Details
        '
        'TransFileName
        '
        Me.TransFileName.Text = "File Name"
        Me.TransFileName.Width = 188
        '
        'TransFileSize
        '
        Me.TransFileSize.Text = "Size"
        '
        'TransFilePath
        '
        Me.TransFilePath.Text = "Path"
        '
        'TransTime
        '
        Me.TransTime.Text = "Transfered Time"
        '
        'QueueMenu
        '
        Me.QueueMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnutransferque, Me.mnuremoveque, Me.mnuRemoveallque, Me.mnuQSepOne, Me.mnuQCreateGrp, Me.mnuQOpenGrp})
        '
        'mnutransferque
        '
        Me.mnutransferque.Index = 0
        Me.mnutransferque.OwnerDraw = True
        Me.mnutransferque.Text = "Transfer Queue"
        '
        'mnuremoveque
        '
        Me.mnuremoveque.Index = 1
        Me.mnuremoveque.OwnerDraw = True
        Me.mnuremoveque.Text = "Remove"
        '
        'mnuRemoveallque
        '
        Me.mnuRemoveallque.Index = 2
        Me.mnuRemoveallque.OwnerDraw = True
        Me.mnuRemoveallque.Text = "Remove All"
        '
        'mnuQSepOne
        '
        Me.mnuQSepOne.Index = 3
        Me.mnuQSepOne.OwnerDraw = True
        Me.mnuQSepOne.Text = "-"
        '
        'mnuQCreateGrp
        '
        Me.mnuQCreateGrp.Index = 4
        Me.mnuQCreateGrp.OwnerDraw = True
        Me.mnuQCreateGrp.Text = "&Create Group"
        '
        'mnuQOpenGrp
        '
        Me.mnuQOpenGrp.Index = 5
        Me.mnuQOpenGrp.OwnerDraw = True
        Me.mnuQOpenGrp.Text = "&Open Group"
        '
        'LVQueue
        '
        Me.LVQueue.AllowDrop = True
        Me.LVQueue.BackColor = System.Drawing.Color.GhostWhite
        Me.LVQueue.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LVQueue.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader16, Me.ColumnHeader17})
        Me.LVQueue.ContextMenu = Me.QueueMenu
        Me.LVQueue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVQueue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVQueue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LVQueue.FullRowSelect = True
        Me.LVQueue.GridLines = True
        Me.LVQueue.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVQueue.Name = "LVQueue"
        Me.LVQueue.Size = New System.Drawing.Size(800, 167)
        Me.LVQueue.SmallImageList = Me.CSImg
        Me.LVQueue.TabIndex = 35
        Me.LVQueue.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Local Files"
        Me.ColumnHeader6.Width = 188
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Size"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "status"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "RemoteFile"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Host"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "User"
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Pwd"
        Me.ColumnHeader17.Width = 0
        '
        'StatusPan
        '
        Me.StatusPan.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.StatusPan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusPan.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblPercent, Me.WinPlayer, Me.PBar, Me.LblMode, Me.lblTransfer, Me.lblstatus})
        Me.StatusPan.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusPan.Location = New System.Drawing.Point(0, 513)
        Me.StatusPan.Name = "StatusPan"
        Me.StatusPan.Size = New System.Drawing.Size(800, 20)
        Me.StatusPan.TabIndex = 9
        '
        'LblPercent
        '
        Me.LblPercent.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.LblPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPercent.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPercent.ForeColor = System.Drawing.Color.Black
        Me.LblPercent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblPercent.Location = New System.Drawing.Point(436, 1)
        Me.LblPercent.Name = "LblPercent"
        Me.LblPercent.Size = New System.Drawing.Size(40, 16)
        Me.LblPercent.TabIndex = 15
        Me.LblPercent.Text = "0%"
        Me.LblPercent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WinPlayer
        '
        Me.WinPlayer.ContainingControl = Me
        Me.WinPlayer.Location = New System.Drawing.Point(8, 24)
        Me.WinPlayer.Name = "WinPlayer"
        Me.WinPlayer.OcxState = CType(resources.GetObject("WinPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WinPlayer.Size = New System.Drawing.Size(32, 24)
        Me.WinPlayer.TabIndex = 14
        '
        'PBar
        '
        Me.PBar.ContainingControl = Me
        Me.PBar.Location = New System.Drawing.Point(224, 1)
        Me.PBar.Name = "PBar"
        Me.PBar.OcxState = CType(resources.GetObject("PBar.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PBar.Size = New System.Drawing.Size(210, 16)
        Me.PBar.TabIndex = 13
        '
        'LblMode
        '
        Me.LblMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMode.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.LblMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblMode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMode.ForeColor = System.Drawing.Color.Black
        Me.LblMode.Image = CType(resources.GetObject("LblMode.Image"), System.Drawing.Bitmap)
        Me.LblMode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblMode.Location = New System.Drawing.Point(704, 1)
        Me.LblMode.Name = "LblMode"
        Me.LblMode.Size = New System.Drawing.Size(93, 16)
        Me.LblMode.TabIndex = 12
        Me.LblMode.Text = "   Auto Mode"
        Me.LblMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTransfer
        '
        Me.lblTransfer.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.lblTransfer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTransfer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransfer.ForeColor = System.Drawing.Color.Black
        Me.lblTransfer.Location = New System.Drawing.Point(478, 1)
        Me.lblTransfer.Name = "lblTransfer"
        Me.lblTransfer.Size = New System.Drawing.Size(224, 16)
        Me.lblTransfer.TabIndex = 10
        Me.lblTransfer.Text = "Rec :"
        '
        'lblstatus
        '
        Me.lblstatus.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.lblstatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblstatus.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.Black
        Me.lblstatus.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblstatus.Location = New System.Drawing.Point(1, 1)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(221, 16)
        Me.lblstatus.TabIndex = 8
        '
        'schTimer
        '
        Me.schTimer.Enabled = True
        Me.schTimer.Interval = 60000
        '
        'EaZyFTPhlp
        '
        Me.EaZyFTPhlp.HelpNamespace = "D:\Documents and Settings\Administrator\Desktop\EaZy FTP.chm"
        '
        'ntfSystemInfo
        '
        Me.ntfSystemInfo.ContextMenu = Me.IconMenu
        Me.ntfSystemInfo.Icon = CType(resources.GetObject("ntfSystemInfo.Icon"), System.Drawing.Icon)
        Me.ntfSystemInfo.Text = ""
        Me.ntfSystemInfo.Visible = True
        '
        'IconMenu
        '
        Me.IconMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuIExecute, Me.mnuIConnect, Me.mnuIDisconnect, Me.mnuISchedule, Me.mnuIStatus, Me.mnuISepOne, Me.mnuIAbout, Me.mnuIHelp, Me.mnuISepTwo, Me.mnuIRegister, Me.mnuIExit})
        '
        'mnuIExecute
        '
        Me.mnuIExecute.Index = 0
        Me.mnuIExecute.Text = "&Execute EaZyFTP"
        '
        'mnuIConnect
        '
        Me.mnuIConnect.Index = 1
        Me.mnuIConnect.Text = "&Connect"
        '
        'mnuIDisconnect
        '
        Me.mnuIDisconnect.Index = 2
        Me.mnuIDisconnect.Text = "&Disconnect"
        '
        'mnuISchedule
        '
        Me.mnuISchedule.Index = 3
        Me.mnuISchedule.Text = "&Schedule"
        '
        'mnuIStatus
        '
        Me.mnuIStatus.Index = 4
        Me.mnuIStatus.Text = "S&tatus"
        '
        'mnuISepOne
        '
        Me.mnuISepOne.Index = 5
        Me.mnuISepOne.Text = "-"
        '
        'mnuIAbout
        '
        Me.mnuIAbout.Index = 6
        Me.mnuIAbout.Text = "&About"
        '
        'mnuIHelp
        '
        Me.mnuIHelp.Index = 7
        Me.mnuIHelp.Text = "&Help"
        '
        'mnuISepTwo
        '
        Me.mnuISepTwo.Index = 8
        Me.mnuISepTwo.Text = "-"
        '
        'mnuIRegister
        '
        Me.mnuIRegister.Index = 9
        Me.mnuIRegister.Text = "&Register"
        '
        'mnuIExit
        '
        Me.mnuIExit.Index = 10
        Me.mnuIExit.Text = "E&xit"
        '
        'EazyMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 14)
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ClientSize = New System.Drawing.Size(800, 533)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.BottomPan, Me.Panel6, Me.Splitter1, Me.Panel2, Me.QuickPan, Me.TB, Me.StatusPan})
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "EazyMain"
        Me.Text = "  EaZy FTP *"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ServerPan.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ClientPan.ResumeLayout(False)
        Me.TxtPan.ResumeLayout(False)
        Me.QuickPan.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.BottomPan.ResumeLayout(False)
        Me.StatusPan.ResumeLayout(False)
        CType(Me.WinPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
