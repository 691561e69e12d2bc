' Takes text from TxtFolder and, on OK or Enter, stores it in StrFind before closing; Escape or
' either close button closes without setting StrFind, so StrFind keeps its earlier value.
Option Explicit On
Public Class Filterfrm
    ''' <summary>
    ''' Mouse position inside LblTitle at MouseDown; MouseMove shifts the form by the cursor's
    ''' offset from it, e.g. grabbed at X=10 and now at X=15 moves the form 5 pixels right.
    ''' </summary>
    Dim Xpos As Long
    Dim Ypos As Long

    Private Sub LblTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseMove
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Me.Left -= (Xpos - e.X)
        Me.Top -= (Ypos - e.Y)
    End Sub

    Private Sub LblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseDown
        Xpos = e.X
        Ypos = e.Y
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        StrFind = TxtFolder.Text
        Me.Close()
    End Sub

    Private Sub TxtFolder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFolder.KeyDown
        If e.KeyValue <> Keys.Enter Then Exit Sub
        ' Enter takes the same path as OK.
        BtnOk_Click(sender, e)
    End Sub

    Private Sub Filterfrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form's KeyDown see Escape even while TxtFolder has focus.
        Me.KeyPreview = True
        Me.TxtFolder.Focus()
    End Sub

    Private Sub Filterfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            BtnClose_Click(sender, e)
        End If
    End Sub
End Class
