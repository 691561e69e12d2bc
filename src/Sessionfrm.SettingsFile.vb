Imports System.Xml

Partial Public Class Sessionfrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the text of the first element named Node in Sessions.xml, read afresh so that it
    ''' gives what SaveSessionInfo has just written; "" when there is none.
    ''' </summary>
    Public Function GetSessionInfo(ByVal Node As String) As String
        xmldoc.Load(Application.StartupPath + "\Sessions.xml")
        Dim nodeList As XmlNodeList = xmldoc.GetElementsByTagName(Node)
        If nodeList.Count > 0 Then Return nodeList(0).InnerText
        Return ""
    End Function

    ''' <summary>Saves the six log colours: To, From, Error, Session, Status, Back.</summary>
    Private Sub SaveLogColor()
        Dim Arrvalue As String
        Arrvalue = LogToclrA & "," & LogToclrR & "," & LogToclrG & "," & LogToclrB & "|" & _
                   LogFromclrA & "," & LogFromclrR & "," & LogFromclrG & "," & LogFromclrB & "|" & _
                   LogErrorclrA & "," & LogErrorclrR & "," & LogErrorclrG & "," & LogErrorclrB & "|" & _
                   LogSessionclrA & "," & LogSessionclrR & "," & LogSessionclrG & "," & LogSessionclrB & "|" & _
                   LogStatusclrA & "," & LogStatusclrR & "," & LogStatusclrG & "," & LogStatusclrB & "|" & _
                   LogBackclrA & "," & LogBackclrR & "," & LogBackclrG & "," & LogBackclrB
        SaveSessionInfo("LogColor", Arrvalue, 1)
        SessionFlag = "ColorChanged"
        Sessionchanges(SessionFlag)
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        hlpSettings.HelpNamespace = Application.StartupPath & "\EaZy FTP.chm"
        Help.ShowHelp(Me, hlpSettings.HelpNamespace, HelpNavigator.KeywordIndex, "Options")
    End Sub

    Private Sub Sessionfrm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The proxy boxes are saved when they are left; closing with Esc leaves none of them.
        If txtProxyport.Text <> "" Then SaveProxyDetails()
    End Sub

    Private Sub Sessionfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            BtnClose_Click(sender, e)
        End If
    End Sub

    Private Sub ProxyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFirewall.Click, rdOpensite.Click, rdUsersite.Click, txtProxyAddress.Leave, txtProxyport.Leave
        SaveProxyDetails()
    End Sub

    Private Sub chkclntLastTime_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkclntLastTime.CheckedChanged

    End Sub

End Class
