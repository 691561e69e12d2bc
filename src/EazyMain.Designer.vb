Imports System
Imports System.Drawing
Imports System.Windows
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Imports System.Threading
Imports AxMediaPlayer
Imports MediaPlayer
Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form
#Region "Variables"
    Friend WithEvents mnuConnectURL As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents WinPlayer As AxMediaPlayer.AxMediaPlayer
    Friend WithEvents LblTransfered As System.Windows.Forms.Label
    Friend WithEvents LblQueStatus As System.Windows.Forms.Label
    Friend WithEvents LblConStatus As System.Windows.Forms.Label
    Friend WithEvents btnServertDrill As System.Windows.Forms.Button
    Friend WithEvents CFileDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClientTlbr As System.Windows.Forms.ToolBar
    Friend WithEvents CSImg As System.Windows.Forms.ImageList
    Friend WithEvents TbrHelp As System.Windows.Forms.ToolBarButton
    Friend WithEvents ClientTV As System.Windows.Forms.TreeView
    Friend WithEvents ServerPan As System.Windows.Forms.Panel
    Friend WithEvents CFileSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents ServerTV As System.Windows.Forms.TreeView
    Friend WithEvents ServerTlbr As System.Windows.Forms.ToolBar
    Friend WithEvents TxtServerpath As System.Windows.Forms.TextBox
    Friend WithEvents TxtPan As System.Windows.Forms.Panel
    Friend WithEvents CFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClientPan As System.Windows.Forms.Panel
    Friend WithEvents schTimer As System.Windows.Forms.Timer
    Friend WithEvents mnuBinary As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAscii As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatus As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAuto As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDelGrp As System.Windows.Forms.MenuItem
    Friend WithEvents TbrAbout As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuMakeSch As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditSch As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFullsreen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMakeGrp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenGrp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBuild As System.Windows.Forms.MenuItem
    Friend WithEvents ClientMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuOption As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUpload As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuCopyLog As System.Windows.Forms.MenuItem

#End Region

End Class
