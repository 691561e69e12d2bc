Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports BrowseForFolder
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Math
Imports System.Web.Mail
Imports System.Timers
Imports System.Xml


Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. VB's = "" comparison is True for an
    ''' unset string, but calling .Length or another member on it throws.
    ''' </summary>
    Private CurrentState As String
    ''' <summary>
    ''' Concatenating with &amp; treats a String field that is still Nothing as empty, so Nothing
    ''' &amp; "\sub" gives "\sub" with no exception, and a path built that way lacks its root until
    ''' the field is assigned.
    ''' </summary>
    Private strDirectoryPath As String
    Private grptodelete As String
    Private Downpath As String
    Private curPath As String
    ''' <summary>
    ''' Long keeps byte counts valid past 2,147,483,647 (about 2 GB), where an Integer would
    ''' overflow.
    ''' </summary>
    Private bytesReceived As Long
    ''' <summary>
    ''' Integer and Long fields start at 0, so a retry or item count is 0 until something assigns
    ''' it.
    ''' </summary>
    Private intConRetry As Integer
    ''' <summary>
    ''' DetailsFlg and CSFlg are declared String, not Boolean, so they hold text. Under Option
    ''' Strict Off, assigning a Boolean to one stores its text, "True" or "False", and later
    ''' comparisons against them are text comparisons.
    ''' </summary>
    Private DetailsFlg As String
    Private CSFlg As String
    ''' <summary>
    ''' The Boolean fields from here through ChildCount all start as False, so any check on them
    ''' sees False until code sets them.
    ''' </summary>
    Private MouseFlg As Boolean
    Private imgflag As Boolean
    Private SortsizeFlag As Boolean
    Private FolderAscending As Boolean
    Private ServerDrill As Boolean
    ''' <summary>
    ''' ChildCount holds only True or False. Under Option Strict Off a numeric assignment converts
    ''' silently: 0 becomes False and any other value, such as 5 or -1, becomes True, so a number
    ''' stored here loses its size.
    ''' </summary>
    Private ChildCount As Boolean
    ''' <summary>
    ''' The Integer counters here and below accept Long or Double values without a cast under Option
    ''' Strict Off. A Double is rounded to the nearest even integer on a tie, so 2.5 becomes 2 and
    ''' 3.5 becomes 4. A value past 2,147,483,647 raises OverflowException rather than wrapping.
    ''' </summary>
    Private QueueCnt As Integer
    Private FindNextCnt As Integer
    Private svrpath As String
    Private QueueFilesCount As Integer
    Private QueueFolderCount As Integer
    Private errflag As Boolean
    Private iReplycode As Integer
    Private ProdCustId As String
    ''' <summary>
    ''' Friend WithEvents lets handlers bind with Handles clauses. It also lets other code in the
    ''' same assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents mnuQCreateGrp As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A MenuItem declared WithEvents raises Click on the UI thread when chosen, and a handler
    ''' bound with Handles runs for that item only. An item with Enabled set to False raises no
    ''' Click.
    ''' </summary>
    Friend WithEvents mnuCSort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCSepThree As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCSepTwo As System.Windows.Forms.MenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents mnuCSepOne As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mnuSSepThree As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSSepTwo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSSepOne As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHSepTwo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQOpenGrp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRegister As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHSepOne As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIndex As System.Windows.Forms.MenuItem
    Friend WithEvents mnuContents As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBSepOne As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTSepTwo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTUpload As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTDownload As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTSepone As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuESepTwo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuESepOne As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFSepThree As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFSepTwo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFSepOne As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQSepOne As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIHelp As System.Windows.Forms.MenuItem
    Friend WithEvents SubImg As System.Windows.Forms.ImageList
    Friend WithEvents mnuIAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSSelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCSelectAll As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A ContextMenu appears on right-click only for controls whose ContextMenu property refers to
    ''' it, or when code calls its Show method with a control and a point. One menu can serve
    ''' several controls, and its SourceControl property tells which control opened it.
    ''' </summary>
    Friend WithEvents IconMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mnuLCopyAll As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Hide or dispose this tray icon before the process exits. Otherwise the icon stays in the
    ''' notification area until the mouse passes over it.
    ''' </summary>
    Friend WithEvents ntfSystemInfo As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuTCopyAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewEaZy As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A ListView shows SubItems(i) of each item under Columns(i). The order of the Columns
    ''' collection, not the order of these field declarations, decides which text lands under
    ''' TransTime, TransFileSize and TransFileName.
    ''' </summary>
    Friend WithEvents TransTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuESepThree As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCRename As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIConnect As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIExecute As System.Windows.Forms.MenuItem
    Friend WithEvents mnuISchedule As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIStatus As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIRegister As System.Windows.Forms.MenuItem
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents mnuIDisconnect As System.Windows.Forms.MenuItem
    Friend WithEvents mnuISepOne As System.Windows.Forms.MenuItem
    Friend WithEvents mnuISepTwo As System.Windows.Forms.MenuItem
    Friend WithEvents PicConGif As System.Windows.Forms.PictureBox
    Friend WithEvents mnuRecentSites As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Assigning a new MenuItem to one of these WithEvents fields moves any Handles-bound handlers
    ''' from the old object to the new one. An item created and added without going through the
    ''' field raises events that no Handles clause here receives.
    ''' </summary>
    Friend WithEvents mnuRSites1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRSites2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRSites3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRSites4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRSites5 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' ToolBarButton has no Click event of its own. The owning ToolBar raises ButtonClick, and a
    ''' handler tells the buttons apart by comparing e.Button with these fields.
    ''' </summary>
    Friend WithEvents Sep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuRSites6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRSites7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRSites8 As System.Windows.Forms.MenuItem
    Friend WithEvents Sep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuRSites9 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRSites10 As System.Windows.Forms.MenuItem
    Friend WithEvents TbrWizard As System.Windows.Forms.ToolBarButton
    Friend WithEvents TbrUpload As System.Windows.Forms.ToolBarButton
    Friend WithEvents TbrDownload As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuVSepTwo As System.Windows.Forms.MenuItem
    Friend WithEvents TbrSchedule As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuVSepOne As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolTitle As System.Windows.Forms.MenuItem
    Friend WithEvents TbrMode As System.Windows.Forms.ToolBarButton
    Friend WithEvents TbrStop As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuRClear As System.Windows.Forms.MenuItem
    Friend WithEvents TbrSepOne As System.Windows.Forms.ToolBarButton
    Friend WithEvents TbrEazyConnect As System.Windows.Forms.ToolBarButton
    Friend WithEvents TbrReconnect As System.Windows.Forms.ToolBarButton
    Friend WithEvents TbrDisconnect As System.Windows.Forms.ToolBarButton
    Friend WithEvents TbrConnect As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' A ToolBarButton's or ListViewItem's ImageIndex points into the ImageList assigned to its
    ''' ToolBar or ListView. An index past the end shows no image rather than failing, and inserting
    ''' or reordering images shifts every index after the change.
    ''' </summary>
    Friend WithEvents TopImage As System.Windows.Forms.ImageList
    Friend WithEvents mnuFilter As System.Windows.Forms.MenuItem
    Friend WithEvents TransFileSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents TransFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuCExecute As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSaveLog As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClearLog As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The progress bar (the stand-in in stubs/, on a Windows Forms ProgressBar). Its Value
    ''' must stay between Min and Max, so clamp a computed value before assigning it.
    ''' </summary>
    Friend WithEvents PBar As AxMSComctlLib.AxProgressBar
    ''' <summary>
    ''' Text typed into a ComboBox that matches no list entry leaves SelectedIndex at -1 and
    ''' SelectedItem as Nothing. Reading Text covers both typed and picked entries.
    ''' </summary>
    Friend WithEvents CmbHostAddress As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A HelpProvider answers F1 only for controls given a help string, keyword or navigator
    ''' through its Set methods. Pressing F1 on any other control shows nothing from it.
    ''' </summary>
    Friend WithEvents EaZyFTPhlp As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuToolBar As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRemoveallque As System.Windows.Forms.MenuItem
    Friend WithEvents tbrCExecute As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrCDetails As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrSDetails As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrSsep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrSRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrSDelDir As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrCsep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrCRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrCsep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrCDelDir As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrCMakeDir As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrSMakeDir As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Controls must be updated on the thread that created them. Code running elsewhere, such as a
    ''' System.Timers.Timer Elapsed handler without a SynchronizingObject, has to go through Invoke
    ''' or BeginInvoke before changing lblstatus or any other control.
    ''' </summary>
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents mnuLCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLClear As System.Windows.Forms.MenuItem
    Friend WithEvents LogMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents lblTransfer As System.Windows.Forms.Label
    Friend WithEvents mnuSChangedir As System.Windows.Forms.MenuItem
    Friend WithEvents QueueMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuSRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSMove As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSCHMOD As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSExecute As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSRename As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSMakedir As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDownload As System.Windows.Forms.MenuItem
    Friend WithEvents ServerMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuEaZy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCWizard As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStop As System.Windows.Forms.MenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents mnuReconnect As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDisconnect As System.Windows.Forms.MenuItem
    Friend WithEvents StatusPan As System.Windows.Forms.Panel
    Friend WithEvents FileGroup As System.Windows.Forms.ColumnHeader
    Friend WithEvents FileOwner As System.Windows.Forms.ColumnHeader
    Friend WithEvents Attributes As System.Windows.Forms.ColumnHeader
    Friend WithEvents FileLastAccess As System.Windows.Forms.ColumnHeader
    Friend WithEvents FileSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents FileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Setting a ListView's ListViewItemSorter sorts at once and again on every insert. With
    ''' Sorting set to Ascending or Descending and no sorter, items sort by the text of their first
    ''' column only, so "10" comes before "9".
    ''' </summary>
    Friend WithEvents lvserverfiles As System.Windows.Forms.ListView
    Friend WithEvents mnuConnect As System.Windows.Forms.MenuItem
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    ''' <summary>
    ''' PasswordChar or UseSystemPasswordChar only masks what the box displays. Text still returns
    ''' the typed characters as a plain String.
    ''' </summary>
    Friend WithEvents TxtPwd As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Under Option Strict Off, TxtPort.Text converts to a number without a cast, so "2121" becomes
    ''' 2121. An empty box or text such as "abc" raises InvalidCastException. "70000" converts
    ''' without error yet lies outside the TCP port range of 0 to 65535.
    ''' </summary>
    Friend WithEvents TxtPort As System.Windows.Forms.TextBox
    Friend WithEvents BtnQuickConnect As System.Windows.Forms.Button
    Friend WithEvents LVTransfered As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Removing items from LVQueue.Items inside a For loop that counts upward shifts each later
    ''' item down one place, so the next item is skipped. Counting from Count - 1 down to 0 visits
    ''' each item once.
    ''' </summary>
    Friend WithEvents LVQueue As System.Windows.Forms.ListView
    ''' <summary>
    ''' AppendText adds to the end of a RichTextBox without rebuilding its content, while assigning
    ''' Text replaces everything. The control keeps every line added until Clear is called, so its
    ''' memory grows with each message.
    ''' </summary>
    Friend WithEvents rtbMessages As System.Windows.Forms.RichTextBox
    Friend WithEvents BottomPan As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents LVClient As System.Windows.Forms.ListView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtClientPath As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClientDrill As System.Windows.Forms.Button
    Friend WithEvents QuickPan As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Splitter resizes the control docked just before it on the same edge in docking order.
    ''' Changing the z-order of the panels around Splitter1 or Splitter2 can make them resize a
    ''' different panel.
    ''' </summary>
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents CmnuMode As System.Windows.Forms.ContextMenu
    ''' <summary>
    ''' A ToolBarButton with Style DropDownButton shows the ContextMenu in its DropDownMenu property
    ''' when its arrow is clicked. In that case TB raises ButtonDropDown rather than ButtonClick.
    ''' </summary>
    Friend WithEvents TB As System.Windows.Forms.ToolBar
    ''' <summary>
    ''' A MainMenu shows only while it is assigned to the form's Menu property. Reassigning that
    ''' property swaps the whole menu bar at once.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
#Region " Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
#End Region

End Class
