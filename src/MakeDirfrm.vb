' A single-text-box prompt whose label text decides which shared variable gets the entry when Ok
' or Enter is used. Close, Exit and Escape instead clear the four connection values, unless the
' label reads "FileName". Dragging the title label with the left button moves the window:
' MouseDown records the grab point, and MouseMove uses it. The title colors come from shared
' values at load.
Option Strict Off
Option Explicit On
Public Class MakeDirfrm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region
    ''' <summary>
    ''' Grab offset within LblTitle, set on MouseDown and read on every MouseMove while the left
    ''' button is held.
    ''' </summary>
    Dim Xpos As Long
    Dim Ypos As Long
    Private Sub LblTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Shifts the form by how far the pointer has moved from the grab point; for example,
            ' grabbed at X=10 and now at X=25, Left grows by 15.
            Me.Left = Me.Left - (Xpos - e.X)
            Me.Top = Me.Top - (Ypos - e.Y)

        End If
    End Sub
    Private Sub LblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseDown
        Xpos = e.X
        Ypos = e.Y
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' In FileName mode, cancelling keeps every shared value, so StrFileName stays as it was.
        If lblDirectoryName.Text <> "FileName" Then

            strMakedir = ""
            strServerAddress = ""
            strUser = ""
            strPwd = ""

        End If
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        If lblDirectoryName.Text <> "FileName" Then

            strMakedir = ""
            strServerAddress = ""
            strUser = ""
            strPwd = ""

        End If
        Me.Close()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        If lblDirectoryName.Text = "URL Name :" Then
            strServerAddress = TxtFolder.Text
            Me.Close()
        ElseIf lblDirectoryName.Text = "UserName" Then
            strUser = TxtFolder.Text
            Me.Close()
        ElseIf lblDirectoryName.Text = "Password" Then
            strPwd = TxtFolder.Text
            Me.Close()
        ElseIf lblDirectoryName.Text = "FileName" Then
            ' A blank name, or one equal to the current StrFileName, keeps the dialog open and
            ' returns focus to the box.
            If TxtFolder.Text = StrFileName Or TxtFolder.Text = "" Then
                TxtFolder.Focus()
            Else

                StrFileName = TxtFolder.Text
                Me.Close()

            End If
        Else

            ' Any label text not matched above is treated as the directory-name prompt.
            strMakedir = TxtFolder.Text
            Me.Close()
        End If
    End Sub

    Private Sub TxtFolder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFolder.KeyDown
        ' Enter acts like Ok.
        If (e.KeyValue = Keys.Enter) Then
            BtnOk_Click(sender, e)
        End If
    End Sub

    Private Sub MakeDirfrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form see Escape before the focused text box does, so Escape cancels
        ' from any control.
        Me.KeyPreview = True
        LblTitle.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
        LblTitle.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
        TxtFolder.Focus()
    End Sub

    Private Sub MakeDirfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode.Equals(Keys.Escape) Then
            ' Escape takes the same path as the Close button.
            BtnClose_Click(sender, e)
        End If

    End Sub

End Class
