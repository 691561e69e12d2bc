' Shows connection settings taken from shared state (host, connection status, proxy, retries,
' keepalive, file options, reconnect time) and asks the user how to handle a file. Each button
' writes its choice into the shared flags optFlag and SchFlag and then closes the form, so the
' caller reads those flags after the form closes.
Partial Public Class Statusfrm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' Close and Escape clear optFlag and set SchFlag to "C", while Cancel sets only SchFlag.
        optFlag = False
        SchFlag = "C"
        Me.Close()
    End Sub

    Private Sub Statusfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown handler see Escape even when a button has focus.
        Me.KeyPreview = True
        Me.LblTitle.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
        Me.LblTitle.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
        Me.btnOverwrite.Focus()
        Me.LblHost.Text = strServerAddress
        If ConnectFlag = True Then
            Me.LblConStatus.Text = "Connected"
        Else
            Me.LblConStatus.Text = "Disconnected"
        End If

        If Firewall = "ON" Then
            Me.LblFirewall.Text = "Proxy Enabled"
        Else
            Me.LblFirewall.Text = "Proxy Disabled"
        End If
        ' ConRetry, KeepAliveTime, FileOptions and ReconnectTime are assigned directly to Text,
        ' which relies on implicit conversion.
        Me.LblRetries.Text = ConRetry

        Me.LblKeepalive.Text = KeepAliveTime
        Me.lblTransfered.Text = FileOptions
        Me.LblReconnect.Text = ReconnectTime
    End Sub

    Private Sub btnSkip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkip.Click
        optFlag = False
        Me.Close()
    End Sub

    Private Sub btnOverwrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOverwrite.Click
        optFlag = True
        Me.Close()
    End Sub

    Private Sub btnRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRename.Click
        ' StrFileName pre-fills the name box in MakeDirfrm.
        Dim fDialog As New MakeDirfrm
        fDialog.LblTitle.Text = "Enter the Name of the file"
        fDialog.lblDirectoryName.Text = "FileName"
        fDialog.TxtFolder.Text = StrFileName
        fDialog.ShowDialog()
        ' If StrFileName is empty after the dialog returns, this form stays open and optFlag is
        ' left unchanged.
        If StrFileName.Length = 0 Then Exit Sub
        optFlag = True
        Me.Close()
    End Sub

    Private Sub btnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplace.Click
        ' Replace, Cancel and Append set only the single-letter SchFlag ("R", "C", "A") and leave
        ' optFlag as it was.
        SchFlag = "R"
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SchFlag = "C"
        Me.Close()
    End Sub

    Private Sub btnAppend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppend.Click
        SchFlag = "A"
        Me.Close()
    End Sub


    Private Sub Statusfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then BtnClose_Click(sender, e)
    End Sub
End Class
