Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' A pyftpdlib server on 127.0.0.1 over a temporary folder, user "tester"/"secret"; it ends a
''' session that stays quiet for idleTimeout seconds with a 421.
''' </summary>
Public Class FtpServer
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "eazyftp-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Port As Integer
    Private ReadOnly Server As Process

    Public Sub New(Optional ByVal idleTimeout As Integer = 300, Optional ByVal onPort As Integer = 0)
        Directory.CreateDirectory(Root)
        Dim probe As New TcpListener(Net.IPAddress.Loopback, onPort)
        probe.Start()
        Port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim options As String = "-i 127.0.0.1 -p " & Port & " -w -d " & Root & " -u tester -P secret"
        Dim start As New ProcessStartInfo("/usr/bin/python3", "-c ""import sys; from pyftpdlib import handlers, __main__; handlers.FTPHandler.timeout = " & idleTimeout & "; sys.argv[1:] = '" & options & "'.split(); __main__.main()""")
        start.UseShellExecute = False
        start.RedirectStandardError = True
        Server = Process.Start(start)
        Server.BeginErrorReadLine()
        For tries As Integer = 1 To 100
            Try
                Using client As New TcpClient("127.0.0.1", Port)
                    Return
                End Using
            Catch
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Server.HasExited Then Server.Kill()
        Server.WaitForExit()
        Directory.Delete(Root, True)
    End Sub
End Class

Public Module Program

    ''' <summary>
    ''' Every window a test opens is kept here: Mono's finalizer of an undisposed form that another
    ''' collected form owns lays out the dead owner and ends the process.
    ''' </summary>
    Public ReadOnly Opened As New List(Of Form)

    ''' <summary>The dialogs that the last start showed, in order.</summary>
    Public ReadOnly StartDialogs As New List(Of String)

    ''' <summary>Starts the program from the shipped Sessions.xml and no other file.</summary>
    Public Function StartMain() As EazyMain
        ResetStartupFolder()
        Return Start()
    End Function

    ''' <summary>
    ''' Shows a new main window as Sub Main does, so its own Load runs. The licence dialog that
    ''' Load shows first, and the site manager that it opens last, are closed as their window's
    ''' close does; no key is made.
    ''' </summary>
    Public Function Start() As EazyMain
        ConnectFlag = False
        Frmflag = False
        SavePath = ""
        StrFind = ""
        strLocalPath = ""
        StopWatches()
        keepAliveCmdsarylist.Clear()
        StartDialogs.Clear()
        ' The windows of earlier tests are closed, so that their timers stay out of this one.
        For Each earlier As EazyMain In Opened.OfType(Of EazyMain)().ToArray()
            If Not earlier.IsDisposed Then earlier.Close()
        Next
        Dim main As New EazyMain
        Opened.Add(main)
        WhenShown(Of Form)(Sub(gate)
                               StartDialogs.Add(gate.GetType().Name)
                               WhenShown(Of Form)(Sub(sites)
                                                      StartDialogs.Add(sites.GetType().Name)
                                                      sites.Close()
                                                  End Sub)
                               gate.Close()
                           End Sub)
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' The program keeps its files in Application.StartupPath, which under the test runner is the
    ''' runner's folder: each test starts there from the shipped Sessions.xml and no other file.
    ''' </summary>
    Public Sub ResetStartupFolder()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sessions.xml"), Application.StartupPath & "/Sessions.xml", True)
        For Each name As String In New String() {"Up1.xml", "Schedule.xml", "SchTimer.xml"}
            File.Delete(Path.Combine(Application.StartupPath, name))
        Next
    End Sub

    ''' <summary>Connects the window to the test server through ftpconnect, as a site would.</summary>
    Public Sub Connect(ByVal main As EazyMain, ByVal server As FtpServer, Optional ByVal password As String = "secret")
        StrSiteName = "test"
        strServerAddress = "127.0.0.1"
        intPort = server.Port
        strUser = "tester"
        strPwd = password
        strServerPath = ""
        Firewall = "OFF"
        ConnectMode = "Normal"
        main.ftpconnect()
    End Sub

    ''' <summary>The watches of WhenShown; a start ends those that saw no dialog.</summary>
    Private ReadOnly Watches As New List(Of Timer)

    ''' <summary>Ends the watches that saw no dialog.</summary>
    Public Sub StopWatches()
        For Each watch As Timer In Watches
            watch.Stop()
        Next
        Watches.Clear()
    End Sub

    ''' <summary>
    ''' Runs action on the next form of type T that is shown (a modal dialog opened by the code
    ''' under test), from a timer on the test's own thread, which the dialog's loop keeps running.
    ''' </summary>
    Public Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        Dim poll As New Timer
        Watches.Add(poll)
        poll.Interval = 50
        AddHandler poll.Tick, Sub()
                                  For Each open As Form In Application.OpenForms
                                      If TypeOf open Is T AndAlso open.Visible AndAlso Not Opened.Contains(open) Then
                                          poll.Stop()
                                          Opened.Add(open)
                                          action(CType(open, T))
                                          Return
                                      End If
                                  Next
                              End Sub
        poll.Start()
    End Sub

    ''' <summary>Clicks a button of a window that is not shown (PerformClick needs it visible).</summary>
    Public Sub Click(ByVal button As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(button, New Object() {EventArgs.Empty})
    End Sub

    Public Function Invoke(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    Public Function GetField(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    Public Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(target, value)
    End Sub

    ''' <summary>A new empty folder under the temporary folder.</summary>
    Public Function NewFolder() As String
        NewFolder = Path.Combine(Path.GetTempPath(), "eazy" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(NewFolder)
    End Function

    ''' <summary>Queues an upload of local to the folder "/" of server, as tester/secret.</summary>
    Public Sub Queue(ByVal main As EazyMain, ByVal local As String, ByVal size As String, Optional ByVal server As String = "127.0.0.1")
        Dim row As ListViewItem = main.LVQueue.Items.Add(local, 7)
        For Each cell As String In New String() {size, "Upload", "/", server, "tester", "secret"}
            row.SubItems.Add(cell)
        Next
    End Sub

    ''' <summary>Closes the next message box with OK and counts it in seen.</summary>
    Public Sub NoteMessage(ByVal seen As List(Of String))
        WhenShown(Of Form)(Sub(message)
                               seen.Add(message.Text)
                               message.DialogResult = DialogResult.OK
                           End Sub)
    End Sub

    Public Function Names(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

End Module
