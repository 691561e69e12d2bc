Option Explicit On
''' <summary>
''' Asks for the text to find. The answer goes through GlobalMod: StrFind is the text ("" when
''' cancelled) and Frmflag is set when the case is to be ignored.
''' </summary>
Public Class Findfrm
    ''' <summary>
    ''' Xpos and Ypos hold the point inside LblTitle where the left button went down, so the title
    ''' label works as the drag handle for this form.
    ''' </summary>
    Dim Xpos As Long
    Dim Ypos As Long

    Private Sub LblTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseMove
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        ' The form moves by the gap between the pressed point and the current one. Pressed at X=40
        ' and now at X=55, Left grows by 15, and since the label moves with the form the pointer
        ' is back at X=40 within it.
        Me.Left -= (Xpos - e.X)
        Me.Top -= (Ypos - e.Y)
    End Sub

    Private Sub LblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseDown
        Xpos = e.X
        Ypos = e.Y
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click, BtnExit.Click
        StrFind = ""
        Me.Close()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        StrFind = TxtFind.Text
        Frmflag = ChkCase.Checked
        Me.Close()
    End Sub

    Private Sub TxtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFind.KeyDown
        If e.KeyCode = Keys.Enter Then BtnOk_Click(sender, e)
    End Sub

    Private Sub Findfrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets Findfrm_KeyDown see Escape even while TxtFind has focus.
        Me.KeyPreview = True
        Me.LblTitle.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
        Me.LblTitle.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
        ' Prefilling with StrFind shows the last search text, or nothing after a cancel.
        Me.TxtFind.Text = StrFind
        Me.TxtFind.Focus()
    End Sub

    Private Sub Findfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then BtnClose_Click(sender, e)
    End Sub
End Class
