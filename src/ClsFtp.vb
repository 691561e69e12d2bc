Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' The FTP engine: one control connection and passive data connections over plain TCP. Every
''' command is sent and its whole reply read on the calling thread; the reply is then raised as
''' DataArrival with the state set by ChangeMode, so EazyMain's handler drives the next command
''' from inside the event.
''' </summary>
Public Class ClsFtp

    Public Event DataArrival(ByVal ServerResponse As String, ByVal FtpCommand As String, ByVal InternalState As String)
    Public Event DataTransfer(ByVal bytestransfer As Long, ByVal status As String)

    Public FtpServer As String
    Public Port As Integer = 21
    Public UserName As String
    Public Password As String
    Public viewData As String

    Private CtrlClient As TcpClient
    Private CtrlStream As NetworkStream
    Private DataClient As TcpClient
    Private State As String = "isConnect"
    Private ReplyBuffer As String = ""
    Private Listing As String = ""
    Private RestPos As Long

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
            Exit Sub
        End Try
        ConnectFlag = True
        RaiseReply(greeting, "")
    End Sub

    Public Sub ChangeMode(ByVal NewState As String)
        State = NewState
    End Sub

    Public Sub SendFTPCommands(ByVal Command As String, ByVal Tag As String)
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
            Err.Clear()
            CloseControlConnection()
            Exit Sub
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
            Err.Clear()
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
            If Not ReceiveData(buffer, Tag) Then Exit Sub
            Listing = Encoding.UTF8.GetString(buffer.ToArray())
        End If
        RaiseNextReply(Tag)
    End Sub

    ''' <summary>
    ''' Receives the file of a RETR into the temp folder while viewing, else into the download
    ''' folder (SavePath, or ClientPath), under StrFileName: the local name, which the overwrite
    ''' prompt's Rename may have changed. After REST n the local file is continued from byte n.
    ''' </summary>
    Public Function GetDownloadedData() As Boolean
        Dim target As String
        Dim local As FileStream
        If State = "isViewFile" Then
            target = Path.Combine(Path.GetTempPath(), StrFileName)
            viewData = target
        ElseIf SavePath <> "" Then
            target = Path.Combine(SavePath, StrFileName)
        Else
            target = Path.Combine(ClientPath, StrFileName)
        End If
        Try
            local = New FileStream(target, IO.FileMode.OpenOrCreate, FileAccess.Write)
            local.SetLength(RestPos)
            local.Position = RestPos
            GetDownloadedData = ReceiveData(local, "RETR")
            local.Close()
        Catch
            Err.Clear()
            If Not local Is Nothing Then local.Close()
            CloseDataConnection()
            GetDownloadedData = False
        End Try
        RestPos = 0
    End Function

    ''' <summary>The file is written and closed by GetDownloadedData; this drops what is left.</summary>
    Public Sub RcvDownloadedData()
        CloseDataConnection()
    End Sub

    ''' <summary>Sends a local file over the data connection, then raises the STOR reply.</summary>
    Public Sub UploadData(ByVal LocalPath As String)
        Dim connection As TcpClient = DataClient
        Dim local As FileStream
        Dim chunk(32767) As Byte
        Dim total As Long
        Dim count As Integer
        Try
            local = New FileStream(LocalPath, IO.FileMode.Open, FileAccess.Read)
            count = local.Read(chunk, 0, chunk.Length)
            While count > 0 AndAlso DataClient Is connection AndAlso Not connection Is Nothing
                connection.GetStream().Write(chunk, 0, count)
                total += count
                RaiseEvent DataTransfer(total, "STOR")
                count = local.Read(chunk, 0, chunk.Length)
            End While
        Catch
            Err.Clear()
        End Try
        If Not local Is Nothing Then local.Close()
        If Not DataClient Is connection Or connection Is Nothing Then Exit Sub
        CloseDataConnection()
        RaiseNextReply("STOR")
    End Sub

    ''' <summary>
    ''' Returns and clears reply text that nobody has read; "" when there is none. A 421 that the
    ''' server sent on its own (an idle timeout) ends the session and is raised as every reply is.
    ''' </summary>
    Public Function clearbufferdata(ByVal code As Integer) As String
        Try
            While Not CtrlClient Is Nothing AndAlso CtrlClient.Available > 0
                Dim chunk(CtrlClient.Available - 1) As Byte
                Dim count As Integer = CtrlStream.Read(chunk, 0, chunk.Length)
                ReplyBuffer &= Encoding.UTF8.GetString(chunk, 0, count)
            End While
        Catch
            Err.Clear()
        End Try
        clearbufferdata = ReplyBuffer
        ReplyBuffer = ""
        If clearbufferdata.StartsWith("421") Then
            CloseControlConnection()
            RaiseReply(clearbufferdata, "")
            clearbufferdata = ""
        End If
    End Function

    ''' <summary>Closes the data connection; a transfer running on it stops.</summary>
    Public Sub CloseDataConnection()
        If DataClient Is Nothing Then Exit Sub
        Try
            DataClient.Close()
        Catch
            Err.Clear()
        End Try
        DataClient = Nothing
    End Sub

    Public Sub CloseControlConnection()
        CloseDataConnection()
        Try
            If Not CtrlClient Is Nothing Then CtrlClient.Close()
        Catch
            Err.Clear()
        End Try
        CtrlClient = Nothing
        CtrlStream = Nothing
        ConnectFlag = False
    End Sub

    Private Sub RaiseReply(ByVal Reply As String, ByVal Tag As String)
        RaiseEvent DataArrival(Reply, Tag, State)
    End Sub

    ''' <summary>Reads the next reply and raises it; a lost connection is closed instead.</summary>
    Private Sub RaiseNextReply(ByVal Tag As String)
        Dim reply As String
        Try
            reply = ReadReply()
        Catch
            Err.Clear()
            CloseControlConnection()
            Exit Sub
        End Try
        RaiseReply(reply, Tag)
    End Sub

    ''' <summary>
    ''' Copies the data connection into target until the server closes it. Returns False when the
    ''' transfer was stopped: its connection was closed or replaced while it ran.
    ''' </summary>
    Private Function ReceiveData(ByVal Target As Stream, ByVal Tag As String) As Boolean
        Dim connection As TcpClient = DataClient
        If connection Is Nothing Then Return False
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
            Err.Clear()
            Return False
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
