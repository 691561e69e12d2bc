' Collects a directory path into the shared changeDir variable: OK or Enter stores the textbox
' text and closes the form only when that text is non-empty, while Close, Exit or Escape clear
' changeDir and close, so an empty value marks a cancel. Dragging the title label moves the form,
' and a folder browser can fill the textbox.
Imports BrowseForFolder

Public Class ChangeDirfrm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Mouse offset within LblTitle at press time, set by MouseDown and read by MouseMove.
    ''' </summary>
    Dim Xpos As Long
    Dim Ypos As Long

    Private Sub LblTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseMove

        If e.Button = MouseButtons.Left Then
            ' Shifts the form by how far the pointer moved from the grab point; grabbed at X=10
            ' and now at X=15 means Left grows by 5.
            Me.Left -= Xpos - e.X
            Me.Top -= Ypos - e.Y
        End If

    End Sub
    Private Sub LblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseDown

        Xpos = e.X
        Ypos = e.Y

    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click

        changeDir = ""
        Me.Close()

    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        changeDir = ""
        Me.Close()


    End Sub
    Private Sub ChangeDirfrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Lets the form's KeyDown see Escape even while the textbox has focus.
        Me.KeyPreview = True
        LblTitle.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
        LblTitle.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
        TxtChangeDir.Focus()

    End Sub
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        changeDir = TxtChangeDir.Text

        ' An empty path keeps the form open, so changeDir is empty after closing only on cancel.
        If changeDir.Length <> 0 Then
            Me.Close()
        Else
            MessageBox.Show("Path not specified", "EazyFTP MEssages")
            TxtChangeDir.Focus()
        End If

    End Sub
    Private Sub TxtChangeDir_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtChangeDir.KeyDown

        If e.KeyValue = Keys.Enter Then
            ' Enter reuses the OK handler, so its empty-path check applies here too.
            BtnOk_Click(sender, e)
        End If

    End Sub
    Private Sub btnLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.Click

        Dim FolderBrowser As New BrowseForFolder.BrowseForFolder
        FolderBrowser.Description = "Select desired folder..."
        FolderBrowser.StartPath = BrowseForFolder.BrowseForFolder.Locations.Desktop
        FolderBrowser.Style = BrowseForFolder.BrowseForFolder.Styles.ShowTextbox

        ' The chosen path only fills the textbox; changeDir is set later by OK.
        If FolderBrowser.ShowDialog() = DialogResult.OK Then
            TxtChangeDir.Text = FolderBrowser.Path
        End If

    End Sub
    Private Sub ChangeDirfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            BtnClose_Click(sender, e)
        End If

    End Sub
End Class
