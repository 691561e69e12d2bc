' Sets up a Windows Forms window and declares its per-instance state. The constructor builds the
' designer controls, and Dispose releases designer components before the base form cleans up. The
' fields are an XML document, a small integer array, a timer, many untyped ArrayLists and three
' Boolean flags that start False.
Imports System
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.Sockets
Imports System.Threading
Imports System.Timers
Imports System.Runtime.CompilerServices
Imports System.Convert
Imports System.Security.Cryptography
Imports System.Web.UI.WebControls
Imports System.Collections
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Xml

Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The base Form constructor runs first, so InitializeComponent can add controls to a fully
    ''' built form.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Components are released only when disposing is True, meaning an explicit Dispose call rather
    ''' than finalization. The base call always runs afterward.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' Release the designer-generated components.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#End Region

#Region "Global Variable Declaration"

    Dim xmldoc As New XmlDocument
    ''' <summary>
    ''' The bound 2 is the upper index, so this array holds three elements, indices 0 to 2, all
    ''' zero.
    ''' </summary>
    Dim inSysIMageList(2) As Integer
    Dim Queuearylist As New System.Collections.ArrayList
    Dim QueueGrps As New System.Collections.ArrayList
    Dim transferarylist As New System.Collections.ArrayList
    ''' <summary>
    ''' The timer starts disabled. ArrayLists below hold Object, so their items need casting when
    ''' read.
    ''' </summary>
    Dim KeepaliveTimer As New Timers.Timer
    Dim MoveFileArylist As New System.Collections.ArrayList
    Dim RTBMessagesarylist As New System.Collections.ArrayList
    Dim dFlag As Boolean = False
    Dim QuickCntAryLst As New System.Collections.ArrayList
    Dim DrillArr As New System.Collections.ArrayList
    Dim Folderarraylst As New System.Collections.ArrayList
    Dim UploadFldAryLSt As New System.Collections.ArrayList
    Dim deleteSelectedAryLst As New System.Collections.ArrayList
    Dim SelectedItemAryLst As New System.Collections.ArrayList
    Dim DeleteFolderAryLst As New System.Collections.ArrayList
    Dim upFolderLst As New System.Collections.ArrayList
    Dim DownFolderLst As New System.Collections.ArrayList
    Dim AllFlag As Boolean = False
    Dim RecentFilesAry As New System.Collections.ArrayList
    Dim DeleteFlag As Boolean = False
#End Region

#Region "Controls"

#End Region


End Class
