Imports System.Xml

Module GlobalMod

#Region "Declaration"
    Public Frmflag As Boolean 'For owner form for other form
    Public StrFind As String   'search item for list View
    Public ConnectFlag As Boolean  'For disconnect button
    Public LastConnect As String  'For main form info
    'Server variables 
    Public strServerAddress, strUser, strPwd, StrSiteName, StrLoginType, strServerPath As String
    Public intPort As Integer
    'Client Variables 
    Public strLocalPath As String
    Public StrFileName, StrFilePathName As String   'variables for file info 
    Public lngFileSize As Long
    Public lngtotalBytes As Long
    Public strOldFileName, strNewFileName, strDeleteFileName As String
    Public strMakedir As String  'make directory name
    Public strDirectoryPath As String 'File search function directory path
    Public movefile As String   'Cut Paste
    Public moveFolderto As String   'Cut Paste
    Public ConnectMode As String 'Server Connection type
    Public FilePermission As String 'change permission
    Public fileMode As String 'Cut Paste
    Public strRemoteFile As String
    Public queuereplace As Boolean
    Public transferSchedule As Boolean = False 'boolean value for schedule file transfer
    Public schgrpname As String
    Public fileRestart As Boolean = False
    Public strAbort As Boolean
    Public typemode As String = "U" 'FTP Transfer Mode default Auto
    Public grpmode As String 'User Group Transfer Mode
    Public currentDir, changeDir As String ' directory variables
    Public fileResumePos As Long  'variable for Resume point
    Public editorPath As String  'Listed files open up in EDITOR
    Public serveruparray As New ArrayList
    Public queueempty As Boolean = True
    Public SchMode As String  'Schedule Mode
    Public FileOptions As String 'File Options
    Public fileappend As String
    Public dpath As String 'Specified drive path
    Public StrDrivers As String
    Public ClientPath As String
    Public overwrite As String
    Public rename As String
    Public clrA, clrR, clrG, clrB As Integer 'current settings Font Color
    Public FolderStr As String
    Public Firewall As String 'FireWall Settings ON or OFF
    Public ProxyAddress As String 'Proxy Server Address
    Public Proxyport As Integer 'Proxy server port no
    ''' <summary>
    ''' DefaultProxy sets this to 3, so the value depends on whether it has run.
    ''' </summary>
    Public FirewallCon As Integer = 1 ' Overall Default 1
    Public fntname As String 'Listfiles Font Name
    Public fntsize As Integer 'Listfiles Font Size
    Public fntstyle As FontStyle 'ListFiles Font Style 
    Public CSfntname As String 'CurrentStatus Font Name
    Public CSfntsize As Integer 'CurrentStatus Font Size
    Public CSfntstyle As FontStyle 'CurrentStatus Font Style 
    Public QTfntname As String  'QuickConnectDetails Font Name
    Public QTfntsize As Integer  'QuickConnectDetails Font Size
    Public QTfntstyle As FontStyle  'QuickConnectDetails Font Style 
    Public Logfntname As String  'LogWindow Font Name
    Public Logfntsize As Integer  'LogWindow Font Size
    Public Logfntstyle As FontStyle 'LogWindow Font Style 
    Public TFCclrA, TFCclrR, TFCclrG, TFCclrB As Integer 'Quick Connect Details Font Color 
    Public TBCclrA, TBCclrR, TBCclrG, TBCclrB As Integer 'Background Color
    Public KeepAlive As String 'Keep Alive Option
    Public KeepAliveTime As Integer 'Keep Alive Time
    Public keepAliveCmdsarylist As New ArrayList() 'Keep Alive Commands List
    Public keepalivecmdcount As Integer 'count of keep aliveCommands
    Public ConRetry As Integer 'Connection Retry Option
    Public SessionFlag As String
    Public clientFileName As Boolean
    Public clientFileSize As Boolean
    Public clientLastAccess As Boolean
    Public clientLastTime As Boolean
    Public serverFileName As Boolean
    Public serverFileSize As Boolean
    Public serverLastAccess As Boolean
    Public serverattributes As Boolean
    Public serverowner As Boolean
    Public serverFileGroup As Boolean
    Public ConnectSound As String
    Public DisconnectSound As String
    Public TransferSound As String
    Public ConnectSoundFlag As String
    Public DisconnectSoundFlag As String
    Public TransferSoundFlag As String
    Public CompleteStatus As String
    Public ReconnectTime As Integer
    Public RecTimeCheckstatus As String
    Public EnableSchedule As String
    Public DblClick As String
    Public viewtype As String
    Public LogToclrA As Integer
    Public LogToclrR As Integer
    Public LogToclrG As Integer
    Public LogToclrB As Integer
    Public LogFromclrA As Integer
    Public LogFromclrR As Integer
    Public LogFromclrG As Integer
    Public LogFromclrB As Integer
    Public LogErrorclrA As Integer
    Public LogErrorclrR As Integer
    Public LogErrorclrG As Integer
    Public LogErrorclrB As Integer
    Public LogStatusclrA As Integer
    Public LogStatusclrR As Integer
    Public LogStatusclrG As Integer
    Public LogStatusclrB As Integer
    Public LogSessionclrA As Integer
    Public LogSessionclrR As Integer
    Public LogSessionclrG As Integer
    Public LogSessionclrB As Integer
    Public LogBackclrA As Integer
    Public LogBackclrR As Integer
    Public LogBackclrG As Integer
    Public LogBackclrB As Integer
    Public optFlag As Boolean
    Public SavePath As String
    Public SaveFlag As Boolean 'boolean Value for Save Window Location
    Public systemtray As Boolean 'System Tray Option
    Public AssIcons As Boolean 'Boolean Value for associate ftp application 
    Public PathArray As New ArrayList
    Public SchFlag As String 'Schedule ON or OFF
    Public GrpFlag As String = "S" 'Group ON or OFF
    Public SessionArylst As New ArrayList()
    Public AutoRenameArylist As New ArrayList()
    Const BASE_64_MAP_INIT As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789+/"
    Public Base64EncMap(63)
    ''' <summary>
    ''' There are 128 slots because every alphabet character has an Asc code below 128.
    ''' </summary>
    Public Base64DecMap(127)
    Public KeyFlag As Boolean
    Public ProdKey As String
    Public DaysLeft As Integer

    ''' <summary>
    ''' The ANSI alias is used, so the path comes back as an ANSI string.
    ''' </summary>
    Public Declare Function SHGetPathFromIDList Lib "shell32.dll" Alias "SHGetPathFromIDListA" _
  (ByVal pidl As Integer, ByVal pszPath As String) As Integer
    Public Declare Function SHGetSpecialFolderLocation Lib "shell32.dll" _
    (ByVal hwndOwner As Integer, ByVal nFolder As Integer, ByRef pidl As Integer) As Integer
    Public Declare Function GetDesktopWindow Lib "user32" () As Integer
    Public Const CSIDL_DESKTOP As Integer = &H0
    Public Const CSIDL_PROGRAMS As Integer = &H2
    Public Const CSIDL_CONTROLS As Integer = &H3 '   Control Panel
    Public Const CSIDL_PRINTERS As Integer = &H4
    Public Const CSIDL_PERSONAL As Integer = &H5
    Public Const CSIDL_FAVORITES As Integer = &H6 '   <user name>\Favorites
    Public Const CSIDL_STARTUP As Integer = &H7 '     Start Menu\Programs\Startup
    Public Const CSIDL_RECENT As Integer = &H8 '        <user name>\Recent
    Public Const CSIDL_SENDTO As Integer = &H9 '     <user name>\SendTo
    Public Const CSIDL_BITBUCKET As Integer = &HA '      <desktop>\Recycle Bin
    Public Const CSIDL_STARTMENU As Integer = &HB '      <user name>\Start Menu
    Public Const CSIDL_DESKTOPDIRECTORY As Integer = &H10
    Public Const CSIDL_DRIVES As Integer = &H11 '    My Computer
    Public Const CSIDL_NETWORK As Integer = &H12 '      Network Neighborhood
    Public Const CSIDL_NETHOOD As Integer = &H13 '      <user name>\nethood
    Public Const CSIDL_FONTS As Integer = &H14
    Public Const CSIDL_TEMPLATES As Integer = &H15
    Public Const CSIDL_COMMON_STARTMENU As Integer = &H16 'All Users\Start Menu
    Public Const CSIDL_COMMON_PROGRAMS As Integer = &H17 'All Users\Start Menu\Programs
    Public Const CSIDL_COMMON_STARTUP As Integer = &H18 'All Users\Startup
    Public Const CSIDL_COMMON_DESKTOPDIRECTORY As Integer = &H19 ' All Users\Desktop
    Public Const CSIDL_APPDATA As Integer = &H1A '   Application Data, new for Win95
    Public Const CSIDL_PRINTHOOD As Integer = &H1B '   <user name>\PrintHood
    Public cb As Integer
    Public abID As Byte

#End Region

#Region "Routines"

    ''' <summary>
    ''' Fills the encode map and its inverse. Each alphabet character's Asc code is its index in the
    ''' decode map, so "A" (65) maps to 0 and "/" (47) maps to 63.
    ''' </summary>
    Sub initCodecs()
        Dim i
        For i = 0 To Len(BASE_64_MAP_INIT) - 1
            Base64EncMap(i) = Mid(BASE_64_MAP_INIT, i + 1, 1)
            Base64DecMap(Asc(Base64EncMap(i))) = i
        Next
    End Sub

    ''' <summary>
    ''' initCodecs must run first, or the map lookups find no values. Trailing "=" padding is
    ''' stripped before decoding.
    ''' </summary>
    Function base64Decode(ByVal scrambled)
        ' Decodes a string of 4-byte characters to a string of 3-byte characters
        Dim plain, quad, lastQuad, realLen, byte1, byte2, byte3, byte4
        If Len(scrambled) = 0 Then base64Decode = "" : Exit Function
        realLen = Len(scrambled)
        Do While Mid(scrambled, realLen, 1) = "="
            realLen = realLen - 1
        Loop
        plain = ""
        ' Only whole groups of four go through the loop. For "TWE=", realLen is 3 and lastQuad is
        ' 0, so every character is handled by the tail below.
        lastQuad = (realLen \ 4) * 4
        quad = 1
        Do While quad <= lastQuad
            byte1 = Base64DecMap(Asc(Mid(scrambled, quad + 0, 1)))
            byte2 = Base64DecMap(Asc(Mid(scrambled, quad + 1, 1)))
            byte3 = Base64DecMap(Asc(Mid(scrambled, quad + 2, 1)))
            byte4 = Base64DecMap(Asc(Mid(scrambled, quad + 3, 1)))
            ' byte1 holds 6 bits and byte2 adds its top 2 bits. The And 255 drops whatever was
            ' shifted past 8 bits.
            plain = plain & Chr(((byte1 * 4) And 255) + ((byte2 \ 16) And 3))
            plain = plain & Chr(((byte2 * 16) And 255) + ((byte3 \ 4) And 15))
            plain = plain & Chr(((byte3 * 64) And 255) + (byte4 And 63))
            quad = quad + 4
        Loop
        ' A tail of two characters gives one byte, and a tail of three gives two. A single
        ' leftover character (realLen Mod 4 = 1) fails quad < realLen and is dropped.
        If quad < realLen Then
            byte1 = Base64DecMap(Asc(Mid(scrambled, quad + 0, 1)))
            byte2 = Base64DecMap(Asc(Mid(scrambled, quad + 1, 1)))
            plain = plain & Chr(((byte1 * 4) And 255) + ((byte2 \ 16) And 3))
            If (realLen Mod 4) = 3 Then
                byte3 = Base64DecMap(Asc(Mid(scrambled, quad + 2, 1)))
                plain = plain & Chr(((byte2 * 16) And 255) + ((byte3 \ 4) And 15))
            End If
        End If
        base64Decode = plain
    End Function

    ''' <summary>
    ''' initCodecs must run first, or the map lookups find no values. The result is always padded to
    ''' a multiple of four characters.
    ''' </summary>
    Function Base64Encode(ByVal plain)
        ' Encodes a string of 3-byte chars to a string of 4-byte chars
        Dim scrambled, quad, lastQuad, byte1, byte2, byte3
        If Len(plain) = 0 Then Base64Encode = "" : Exit Function
        lastQuad = (Len(plain) \ 3) * 3
        quad = 1
        Do While quad <= lastQuad
            byte1 = Asc(Mid(plain, quad + 0, 1))
            byte2 = Asc(Mid(plain, quad + 1, 1))
            byte3 = Asc(Mid(plain, quad + 2, 1))
            ' Worked example: "Man" is 77, 97, 110. That gives indexes 19, 22, 5 and 46, so the
            ' output is "TWFu".
            scrambled = scrambled & Base64EncMap((byte1 \ 4) And 63)
            scrambled = scrambled & Base64EncMap(((byte1 * 16) And 48) + ((byte2 \ 16) And 15))
            scrambled = scrambled & Base64EncMap(((byte2 * 4) And 60) + ((byte3 \ 64) And 3))
            scrambled = scrambled & Base64EncMap(byte3 And 63)
            quad = quad + 3
        Loop
        ' One leftover byte gives two characters plus "==". Two leftover bytes give three
        ' characters plus "=", so "Ma" becomes "TWE=".
        If (lastQuad < Len(plain)) Then
            byte1 = Asc(Mid(plain, quad + 0, 1))
            scrambled = scrambled & Base64EncMap((byte1 \ 4) And 63)
            If (Len(plain) Mod 3) = 2 Then
                byte2 = Asc(Mid(plain, quad + 1, 1))
                scrambled = scrambled & Base64EncMap(((byte1 * 16) And 48) + ((byte2 \ 16) And 15))
                scrambled = scrambled & Base64EncMap((byte2 * 4) And 60)
            Else
                scrambled = scrambled & Base64EncMap((byte1 * 16) And 48)
                scrambled = scrambled & "="
            End If
            ' This closing "=" is added for both remainders, on top of the one added in the Else
            ' branch.
            scrambled = scrambled & "="
        End If
        Base64Encode = scrambled
    End Function

    Sub DefaultLogColor()
        LogToclrA = 255
        LogToclrR = 64
        LogToclrG = 128
        LogToclrB = 128
        LogFromclrA = 255
        LogFromclrR = 128
        LogFromclrG = 0
        LogFromclrB = 64
        LogErrorclrA = 255
        LogErrorclrR = 255
        LogErrorclrG = 0
        LogErrorclrB = 0
        LogStatusclrA = 255
        LogStatusclrR = 0
        LogStatusclrG = 128
        LogStatusclrB = 0
        LogSessionclrA = 255
        LogSessionclrR = 128
        LogSessionclrG = 128
        LogSessionclrB = 192
        LogBackclrA = 255
        LogBackclrR = 250
        LogBackclrG = 240
        LogBackclrB = 230
    End Sub

    Sub DefaultSound()
        ConnectSoundFlag = "OFF"
        ConnectSound = ""
        DisconnectSoundFlag = "OFF"
        DisconnectSound = ""
        TransferSoundFlag = "OFF"
        TransferSound = ""

    End Sub

    Sub DefaultListViewDetails()
        viewtype = "Detail View"
        clientFileName = True
        clientFileSize = True
        clientLastAccess = True
        clientLastTime = True
        serverFileName = True
        serverFileSize = True
        serverLastAccess = True
        serverattributes = True
        serverowner = True
        serverFileGroup = True
    End Sub

    Sub DefaultTitleColor()
        TBCclrA = 255
        TBCclrR = 21
        TBCclrG = 98
        TBCclrB = 175
        TFCclrA = 255
        TFCclrR = 255
        TFCclrG = 255
        TFCclrB = 255
    End Sub

    Sub DefaultProxy()
        ProxyAddress = ""
        Proxyport = 21
        ' This sets FirewallCon to 3, not the 1 its declaration starts with.
        FirewallCon = 3
        Firewall = "OFF"
    End Sub

    Sub DefaultConnectionsRules()
        ConRetry = 0
        CompleteStatus = "Do Nothing"
        systemtray = False
        AssIcons = False

    End Sub

    ''' <summary>
    ''' The list is cleared before adding, so repeated calls leave only "PWD". keepalivecmdcount is
    ''' kept equal to the list count.
    ''' </summary>
    Sub DefaultKeepAlive()
        KeepAlive = "ON"
        KeepAliveTime = 30
        keepAliveCmdsarylist.Clear()
        keepAliveCmdsarylist.Add("PWD")
        keepalivecmdcount = 1
    End Sub

    Sub DefaultReconnectDetails()
        ReconnectTime = 0
        RecTimeCheckstatus = "OFF"

    End Sub

    Sub DefaultTransferFontColor()
        CSfntname = "Verdana"
        CSfntsize = 8
        CSfntstyle = FontStyle.Regular
        QTfntname = "Verdana"
        QTfntsize = 8
        QTfntstyle = FontStyle.Regular
        Logfntname = "Verdana"
        Logfntsize = 8
        Logfntstyle = FontStyle.Regular
        fntname = "Verdana"
        fntsize = 8
        fntstyle = FontStyle.Bold
        clrA = 255
        clrR = 255
        clrG = 255
        clrB = 255
    End Sub

    Sub DefaultFileOptionsInfo()
        FileOptions = "Overwrite"
        fileappend = ""
        overwrite = "ON"
        rename = "ON"
    End Sub

    ''' <summary>
    ''' Returns Nothing when the file has no element named group. Otherwise it returns the first
    ''' matching element's text, split on "~". Load throws if the file is missing or is not valid
    ''' XML.
    ''' </summary>
    Function opengrp(ByVal group As String) As Array
        Dim xmlDoc As XmlDocument = New XmlDocument()
        xmlDoc.Load(Application.StartupPath & "\Schedule.xml")
        Dim rootNode As XmlNode = xmlDoc.DocumentElement
        Dim oList As XmlNodeList = xmlDoc.GetElementsByTagName(group)
        If oList.Count > 0 Then
            Dim schString As String
            Dim schArray As Array
            schString = oList.Item(0).InnerText
            schArray = schString.Split("~"c)

            Return schArray
        End If
    End Function

    ''' <summary>
    ''' A queue row's account password as Schedule.xml keeps it: protected for the current user, in
    ''' Base64, which holds no "," or "~" to break the row.
    ''' </summary>
    Function ProtectPwd(ByVal plain As String) As String
        Return Convert.ToBase64String(Security.Cryptography.ProtectedData.Protect(Text.Encoding.UTF8.GetBytes(plain), Nothing, Security.Cryptography.DataProtectionScope.CurrentUser))
    End Function

    Function UnprotectPwd(ByVal stored As String) As String
        Return Text.Encoding.UTF8.GetString(Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(stored), Nothing, Security.Cryptography.DataProtectionScope.CurrentUser))
    End Function

    'Load Auto Rename 
    Sub LoadAutoRename(ByVal sesstr As String)
        If sesstr <> "" Then
            ' Appends without clearing, so calling this twice keeps the earlier entries and
            ' duplicates. Entries are not trimmed, and "a,,b" adds an empty entry between "a" and
            ' "b".
            Dim strArr As Array
            strArr = Split(sesstr, ",")
            Dim str As String
            For Each str In strArr
                AutoRenameArylist.Add(str)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the folder path with a trailing separator, or Nothing when the folder has no path.
    ''' The CSIDL values are those of Environment.SpecialFolder.
    ''' </summary>
    Public Function GetSpecialFolder(ByRef CSIDL As Integer) As String
        Dim sPath As String = Environment.GetFolderPath(CType(CSIDL, Environment.SpecialFolder))
        If sPath <> "" Then
            ' The folder is made where it is missing, as the desktop may be on Linux.
            IO.Directory.CreateDirectory(sPath)
            GetSpecialFolder = sPath + IO.Path.DirectorySeparatorChar
        End If
    End Function

#End Region

End Module
