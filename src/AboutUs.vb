' Shows an about box that fades in, then reveals a row of labels one per timer tick and restarts
' the cycle. Link labels open web or mail targets, and Escape closes the form. The load handler
' enables the timer, and the Flg field switches it from the fade phase to the reveal phase.
Option Strict Off
Option Explicit On
Partial Public Class AboutUs

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Stays False while the form fades in; once set, OpacityTmr_Tick runs the label cycle on every
    ''' later tick.
    ''' </summary>
    Private Flg As Boolean = False

    Private Sub AboutUs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form's KeyDown see Escape before focused controls do.
        Me.KeyPreview = True
        OpacityTmr.Enabled = True
        Display()
    End Sub

    Private Sub OpacityTmr_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpacityTmr.Tick

        Dim i As Integer

        ' Each fade tick adds 0.05, so starting from zero about twenty ticks reach full opacity.
        If Flg = False Then
            Me.Opacity = Me.Opacity + 0.05
            If Me.Opacity = 1 Then Flg = True
        Else
            ' After the fade, ticks come every 500 ms.
            OpacityTmr.Interval = 500
            Me.LblS.Visible = True
            For i = 0 To 1000
            Next i
            ' Checks run from the last label back to the first, so each tick reveals just one more
            ' label: LblS and LblSimple on the first tick, then LblSecured, LblSmart, LblFtp and
            ' LblTrial. On the tick after LblTrial shows, Display hides everything, including the
            ' LblS set just above, and the next tick starts over.
            If Me.LblTrial.Visible = True Then
                Display()
            End If

            If Me.LblFtp.Visible = True Then
                Me.LblTrial.Visible = True
                For i = 0 To 1000
                Next i
            End If

            If Me.LblSmart.Visible = True Then
                Me.LblFtp.Visible = True
                For i = 0 To 1000
                Next i
            End If

            If Me.LblSecured.Visible = True Then
                Me.LblSmart.Visible = True
                For i = 0 To 1000
                Next i
            End If

            If Me.LblSimple.Visible = True Then
                Me.LblSecured.Visible = True
                For i = 0 To 1000
                Next i
            End If

            If Me.LblS.Visible = True Then
                Me.LblSimple.Visible = True
                For i = 0 To 10000
                Next i
            End If
        End If

    End Sub

    Private Sub LblClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hides every label in the cycle; called on load and when the cycle wraps.
    ''' </summary>
    Private Sub Display()
        Me.LblS.Visible = False
        Me.LblSecured.Visible = False
        Me.LblSmart.Visible = False
        Me.LblSimple.Visible = False
        Me.LblTrial.Visible = False
        Me.LblFtp.Visible = False
    End Sub

    Private Sub LblLinkCRM_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LblLinkCRM.LinkClicked
        Me.LblLinkCRM.LinkVisited = True
        System.Diagnostics.Process.Start("https://www.softwarevendor.example/")
    End Sub

    Private Sub Linkprireto_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Linkprireto.LinkClicked
        Me.Linkprireto.LinkVisited = True
        System.Diagnostics.Process.Start("https://www.softwarevendor.example/products/ftp/")
    End Sub

    Private Sub Linkmahesh_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Linkmahesh.LinkClicked
        Me.Linkmahesh.LinkVisited = True
        System.Diagnostics.Process.Start("mailto:eazyftp-support@softwarevendor.example")
    End Sub

    ''' <summary>
    ''' Escape reuses the close handler.
    ''' </summary>
    Private Sub AboutUs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            LblClose_Click(sender, e)
        End If
    End Sub
End Class
