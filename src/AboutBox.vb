' The about dialog builds its designer-defined controls when constructed and closes itself when
' the Escape key is released.
Option Strict Off
Option Explicit On

Partial Public Class AboutBox

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub AboutBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            ' Disposing removes the form and frees its controls, so this instance cannot be shown
            ' again afterwards.
            Me.Dispose()
        End If
    End Sub
End Class
