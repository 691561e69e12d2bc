Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' The FTP engine: one control connection and passive data connections over plain TCP. Every
''' command is sent and its whole reply read on the calling thread; the reply is then raised as
''' DataArrival with the state set by ChangeMode, so EazyMain's handler drives the next command
''' from inside the event. Calls from another thread (the keep-alive timer) are carried over to
''' the thread that created the object and are dropped while a command chain is running there.
''' </summary>
Public Class ClsFtp

    Public Event DataArrival(ByVal ServerResponse As String, ByVal FtpCommand As String, ByVal InternalState As String)
    Public Event DataTransfer(ByVal bytestransfer As Long, ByVal status As String)

    Public Property FtpServer As String
    Public Property Port As Integer = 21
    Public Property UserName As String
    Public Property Password As String
    Public Property viewData As String

    Private CtrlClient As TcpClient
    Private CtrlStream As NetworkStream
    Private DataClient As TcpClient
    Private State As String = "isConnect"
    Private ForeignState As String
    Private ReplyBuffer As String = ""
    Private Listing As String = ""
    Private RestPos As Long
    Private Busy As Integer
    Private ReadOnly UiThread As Integer = Thread.CurrentThread.ManagedThreadId
    Private ReadOnly Marshaller As New Control

    Public Sub New()
        Dim handle As IntPtr = Marshaller.Handle
    End Sub

    Public Sub Connect()
        Dim greeting As String
        Try
            CtrlClient = New TcpClient
            CtrlClient.Connect(FtpServer, Port)
            CtrlClient.ReceiveTimeout = 60000
            CtrlStream = CtrlClient.GetStream()
            greeting = ReadReply()
        Catch ex As Exception
            CloseControlConnection()
            RaiseEvent DataArrival(ex.Message & vbCrLf, "", "isError")
            Return
        End Try
        ConnectFlag = True
        RaiseReply(greeting, "")
    End Sub

    Public Sub ChangeMode(ByVal NewState As String)
        If IsForeign() Then
            ForeignState = NewState
        Else
            State = NewState
        End If
    End Sub

    Public Sub SendFTPCommands(ByVal Command As String, ByVal Tag As String)
        If IsForeign() Then
            Marshaller.Invoke(New MethodInvoker(Sub()
                                                    If Busy > 0 OrElse CtrlStream Is Nothing Then Return
                                                    If ForeignState <> "" Then State = ForeignState
                                                    SendFTPCommands(Command, Tag)
                                                End Sub))
            Return
        End If
        Dim reply As String
        Try
            If Command.StartsWith("REST ") Then RestPos = CLng(Command.Substring(5).Trim())
            If Command.StartsWith("RETR ") = False AndAlso Command.StartsWith("REST ") = False Then RestPos = 0
            Dim bytes() As Byte = Encoding.UTF8.GetBytes(Command)
            CtrlStream.Write(bytes, 0, bytes.Length)
            reply = ReadReply()
            ' An aborted transfer answers ABOR twice: 426 for the transfer, then 225 or 226.
            If Command.StartsWith("ABOR") AndAlso reply.StartsWith("426") Then reply &= ReadReply()
        Catch
            CloseControlConnection()
            Return
        End Try
        RaiseReply(reply, Tag)
    End Sub

    ''' <summary>Opens the passive data connection named in a 227 reply.</summary>
    Public Sub SendPortCommand(ByVal Reply As String, ByVal Tag As String)
        Try
            CloseDataConnection()
            Listing = ""
            Dim open As Integer = Reply.IndexOf("(")
            Dim parts() As String = Reply.Substring(open + 1, Reply.IndexOf(")", open) - open - 1).Split(","c)
            Dim host As String = String.Join(".", parts, 0, 4)
            DataClient = New TcpClient
            DataClient.Connect(host, CInt(parts(4)) * 256 + CInt(parts(5)))
            DataClient.ReceiveTimeout = 60000
        Catch
            CloseDataConnection()
        End Try
    End Sub

    Public Function RcvDataFromServer() As String
        Return Listing
    End Function

    ''' <summary>Completes the data transfer that a 1xx reply opened and raises its final reply.</summary>
    Public Sub SuccessfulArrival(ByVal Tag As String)
        If Tag = "LIST" Then
            Dim buffer As New MemoryStream
            If Not ReceiveData(buffer, Tag) Then Return
            Listing = Encoding.UTF8.GetString(buffer.ToArray())
        End If
        Dim reply As String
        Try
            reply = ReadReply()
        Catch
            CloseControlConnection()
            Return
        End Try
        RaiseReply(reply, Tag)
    End Sub

    ''' <summary>
    ''' Receives the file of a RETR: into the temp folder under its remote name while viewing,
    ''' else into the download folder (SavePath, or ClientPath) under dpath. After REST n the local
    ''' file is continued from byte n.
    ''' </summary>
    Public Function GetDownloadedData() As Boolean
        Dim target As String
        Dim completed As Boolean
        If State = "isViewFile" Then
            target = Path.Combine(Path.GetTempPath(), StrFileName)
            viewData = target
        ElseIf SavePath <> "" Then
            target = Path.Combine(SavePath, dpath)
        Else
            target = Path.Combine(ClientPath, dpath)
        End If
        Try
            Using local As New FileStream(target, IO.FileMode.OpenOrCreate, FileAccess.Write)
                local.SetLength(RestPos)
                local.Position = RestPos
                completed = ReceiveData(local, "RETR")
            End Using
        Catch
            CloseDataConnection()
            Return False
        End Try
        RestPos = 0
        Return completed
    End Function

    ''' <summary>The file is written and closed by GetDownloadedData; this drops what is left.</summary>
    Public Sub RcvDownloadedData()
        CloseDataConnection()
    End Sub

    ''' <summary>Sends a local file over the data connection, then raises the STOR reply.</summary>
    Public Sub UploadData(ByVal LocalPath As String)
        Dim reply As String
        Dim connection As TcpClient = DataClient
        Busy += 1
        Try
            Using local As New FileStream(LocalPath, IO.FileMode.Open, FileAccess.Read)
                Dim chunk(32767) As Byte
                Dim total As Long
                Dim count As Integer = local.Read(chunk, 0, chunk.Length)
                While count > 0 AndAlso DataClient Is connection AndAlso Not connection Is Nothing
                    connection.GetStream().Write(chunk, 0, count)
                    total += count
                    RaiseEvent DataTransfer(total, "STOR")
                    count = local.Read(chunk, 0, chunk.Length)
                End While
            End Using
        Catch
        Finally
            Busy -= 1
        End Try
        If Not DataClient Is connection Or connection Is Nothing Then Return
        CloseDataConnection()
        Try
            reply = ReadReply()
        Catch
            CloseControlConnection()
            Return
        End Try
        RaiseReply(reply, "STOR")
    End Sub

    ''' <summary>Returns and clears reply text that nobody has read; "" when there is none.</summary>
    Public Function clearbufferdata(ByVal code As Integer) As String
        If IsForeign() Then
            Dim result As String = ""
            Try
                Marshaller.Invoke(New MethodInvoker(Sub()
                                                        If Busy = 0 Then result = clearbufferdata(code)
                                                    End Sub))
            Catch
            End Try
            Return result
        End If
        Try
            While Not CtrlClient Is Nothing AndAlso CtrlClient.Available > 0
                Dim chunk(CtrlClient.Available - 1) As Byte
                Dim count As Integer = CtrlStream.Read(chunk, 0, chunk.Length)
                ReplyBuffer &= Encoding.UTF8.GetString(chunk, 0, count)
            End While
        Catch
        End Try
        clearbufferdata = ReplyBuffer
        ReplyBuffer = ""
    End Function

    ''' <summary>Closes the data connection; a transfer running on it stops.</summary>
    Public Sub CloseDataConnection()
        If DataClient Is Nothing Then Return
        Try
            DataClient.Close()
        Catch
        End Try
        DataClient = Nothing
    End Sub

    Public Sub CloseControlConnection()
        CloseDataConnection()
        Try
            If Not CtrlClient Is Nothing Then CtrlClient.Close()
        Catch
        End Try
        CtrlClient = Nothing
        CtrlStream = Nothing
        ConnectFlag = False
    End Sub

    Private Function IsForeign() As Boolean
        Return Thread.CurrentThread.ManagedThreadId <> UiThread
    End Function

    Private Sub RaiseReply(ByVal Reply As String, ByVal Tag As String)
        Busy += 1
        Try
            RaiseEvent DataArrival(Reply, Tag, State)
        Finally
            Busy -= 1
        End Try
    End Sub

    ''' <summary>
    ''' Copies the data connection into target until the server closes it. Returns False when the
    ''' transfer was stopped: its connection was closed or replaced while it ran.
    ''' </summary>
    Private Function ReceiveData(ByVal Target As Stream, ByVal Tag As String) As Boolean
        Dim connection As TcpClient = DataClient
        If connection Is Nothing Then Return False
        Busy += 1
        Try
            Dim chunk(32767) As Byte
            Dim total As Long = Target.Position
            Dim count As Integer = connection.GetStream().Read(chunk, 0, chunk.Length)
            While count > 0
                Target.Write(chunk, 0, count)
                total += count
                If Tag = "RETR" Then RaiseEvent DataTransfer(total, Tag)
                If Not DataClient Is connection Then Return False
                count = connection.GetStream().Read(chunk, 0, chunk.Length)
            End While
        Catch
            Return False
        Finally
            Busy -= 1
        End Try
        CloseDataConnection()
        Return True
    End Function

    ''' <summary>Reads one whole reply; a multi-line reply ends with its code and a space.</summary>
    Private Function ReadReply() As String
        Dim reply As New StringBuilder
        Dim line As String = ReadLine()
        reply.Append(line)
        If line.Length > 3 AndAlso line.Chars(3) = "-"c Then
            Dim last As String = line.Substring(0, 3) & " "
            Do
                line = ReadLine()
                reply.Append(line)
            Loop Until line.StartsWith(last)
        End If
        Return reply.ToString()
    End Function

    Private Function ReadLine() As String
        Dim chunk(4095) As Byte
        Do
            Dim lf As Integer = ReplyBuffer.IndexOf(vbLf)
            If lf >= 0 Then
                ReadLine = ReplyBuffer.Substring(0, lf + 1)
                ReplyBuffer = ReplyBuffer.Substring(lf + 1)
                Return ReadLine
            End If
            Dim count As Integer = CtrlStream.Read(chunk, 0, chunk.Length)
            If count = 0 Then Throw New IOException("Connection closed by the server")
            ReplyBuffer &= Encoding.UTF8.GetString(chunk, 0, count)
        Loop
    End Function

End Class

''' <summary>Colour codes of DisplayMessages: CRes is a command to the server.</summary>
Public Enum MsgType
    CRes = 2
End Enum
