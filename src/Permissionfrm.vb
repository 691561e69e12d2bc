' Edits owner, group and public read, write and execute permissions through nine checkboxes and
' three per-column "all" toggles. It exchanges data with the rest of the program only through the
' shared FilePermission string. On load it parses a symbolic string such as "-rwxr-xr--" into the
' checkboxes and then empties FilePermission. OK replaces it with a three-digit code such as
' "755", while Close, Exit and Escape leave it empty. The title label works as a drag handle:
' pressing it records where it was grabbed, and dragging moves the form by the mouse's offset from
' that point.
Option Explicit On
Public Class Permissionfrm

    ''' <summary>
    ''' Mouse position inside the title label when the left button went down (the &amp; suffix makes
    ''' these Long); MouseMove measures drag distance against it.
    ''' </summary>
    Dim Xpos&
    Dim Ypos&
    
    ''' <summary>
    ''' Shifts the form by how far the cursor has moved from the grab point. Example: pressed at
    ''' X=10, now at X=15, so Left grows by 5, which puts the cursor back at X=10 relative to the
    ''' label and makes the next move event compare against the same point.
    ''' </summary>
    Private Sub LblTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseMove
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left - (Xpos - e.X)
            Me.Top = Me.Top - (Ypos - e.Y)
        End If
    End Sub

    Private Sub LblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseDown
        Xpos = e.X
        Ypos = e.Y
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

#Region "EXIT"
    ''' <summary>
    ''' Cancel path: clearing FilePermission leaves "" rather than a code, which is also what Load
    ''' leaves if the dialog is closed without OK.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        FilePermission = ""
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Unchecking the "all" box also clears all three individual read boxes, so any partial
    ''' selection in that column is lost.
    ''' </summary>
    Private Sub ChkReadall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkReadall.CheckedChanged
        If ChkReadall.Checked = True Then
            ChkORead.Checked = True
            ChkGRead.Checked = True
            ChkPRead.Checked = True
        Else
            ChkORead.Checked = False
            ChkGRead.Checked = False
            ChkPRead.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same cancel behaviour as BtnClose: FilePermission ends up empty.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        FilePermission = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Write column counterpart of ChkReadall: checking or unchecking sets all three write boxes to
    ''' match.
    ''' </summary>
    Private Sub ChkWriteAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkWriteAll.CheckedChanged
        If ChkWriteAll.Checked = True Then
            ChkOWrite.Checked = True
            ChkGWrite.Checked = True
            ChkPWrite.Checked = True
        Else
            ChkOWrite.Checked = False
            ChkGWrite.Checked = False
            ChkPWrite.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Execute column counterpart: the toggle forces owner, group and public execute to its own
    ''' state.
    ''' </summary>
    Private Sub ChkExecuteAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkExecuteAll.CheckedChanged
        If ChkExecuteAll.Checked = True Then
            ChkOExecute.Checked = True
            ChkGExecute.Checked = True
            ChkPExecute.Checked = True
        Else
            ChkOExecute.Checked = False
            ChkGExecute.Checked = False
            ChkPExecute.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Each If chain below covers all eight combinations of one class's three boxes, so every digit
    ''' is always assigned, in effect read=4 plus write=2 plus execute=1.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim PublicPermission As Integer
        Dim GroupPermission As Integer
        Dim OwnerPermission As Integer

        If ChkORead.Checked = False And ChkOWrite.Checked = False And _
                  ChkOExecute.Checked = False Then
            OwnerPermission = 0
        ElseIf ChkORead.Checked = False And ChkOWrite.Checked = False And _
              ChkOExecute.Checked = True Then
            OwnerPermission = 1
        ElseIf ChkORead.Checked = False And ChkOWrite.Checked = True And _
               ChkOExecute.Checked = False Then
            OwnerPermission = 2
        ElseIf ChkORead.Checked = False And ChkOWrite.Checked = True And _
               ChkOExecute.Checked = True Then
            OwnerPermission = 3
        ElseIf ChkORead.Checked = True And ChkOWrite.Checked = False And _
               ChkOExecute.Checked = False Then
            OwnerPermission = 4
        ElseIf ChkORead.Checked = True And ChkOWrite.Checked = False And _
               ChkOExecute.Checked = True Then
            OwnerPermission = 5
        ElseIf ChkORead.Checked = True And ChkOWrite.Checked = True And _
               ChkOExecute.Checked = False Then
            OwnerPermission = 6
        ElseIf ChkORead.Checked = True And ChkOWrite.Checked = True And _
               ChkOExecute.Checked = True Then
            OwnerPermission = 7
        End If

        ' Group digit, built with the same mapping as the owner digit above.
        If ChkGRead.Checked = False And ChkGWrite.Checked = False And _
               ChkGExecute.Checked = False Then
            GroupPermission = 0
        ElseIf ChkGRead.Checked = False And ChkGWrite.Checked = False And _
              ChkGExecute.Checked = True Then
            GroupPermission = 1
        ElseIf ChkGRead.Checked = False And ChkGWrite.Checked = True And _
              ChkGExecute.Checked = False Then
            GroupPermission = 2
        ElseIf ChkGRead.Checked = False And ChkGWrite.Checked = True And _
              ChkGExecute.Checked = True Then
            GroupPermission = 3
        ElseIf ChkGRead.Checked = True And ChkGWrite.Checked = False And _
              ChkGExecute.Checked = False Then
            GroupPermission = 4
        ElseIf ChkGRead.Checked = True And ChkGWrite.Checked = False And _
              ChkGExecute.Checked = True Then
            GroupPermission = 5
        ElseIf ChkGRead.Checked = True And ChkGWrite.Checked = True And _
              ChkGExecute.Checked = False Then
            GroupPermission = 6
        ElseIf ChkGRead.Checked = True And ChkGWrite.Checked = True And _
              ChkGExecute.Checked = True Then
            GroupPermission = 7
        End If


        ' Public (others) digit, built with the same mapping again.
        If ChkPRead.Checked = False And ChkPWrite.Checked = False And _
            ChkPExecute.Checked = False Then
            PublicPermission = 0
        ElseIf ChkPRead.Checked = False And ChkPWrite.Checked = False And _
             ChkPExecute.Checked = True Then
            PublicPermission = 1
        ElseIf ChkPRead.Checked = False And ChkPWrite.Checked = True And _
             ChkPExecute.Checked = False Then
            PublicPermission = 2
        ElseIf ChkPRead.Checked = False And ChkPWrite.Checked = True And _
             ChkPExecute.Checked = True Then
            PublicPermission = 3
        ElseIf ChkPRead.Checked = True And ChkPWrite.Checked = False And _
             ChkPExecute.Checked = False Then
            PublicPermission = 4
        ElseIf ChkPRead.Checked = True And ChkPWrite.Checked = False And _
             ChkPExecute.Checked = True Then
            PublicPermission = 5
        ElseIf ChkPRead.Checked = True And ChkPWrite.Checked = True And _
             ChkPExecute.Checked = False Then
            PublicPermission = 6
        ElseIf ChkPRead.Checked = True And ChkPWrite.Checked = True And _
             ChkPExecute.Checked = True Then
            PublicPermission = 7
        End If

        ' Digits are concatenated owner, group, public. Example: owner rwx=7, group r-x=5, public
        ' r--=4 gives "754".
        FilePermission = OwnerPermission.ToString & GroupPermission.ToString & _
        PublicPermission.ToString
        Me.Close()
    End Sub

    Private Sub Permissionfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown see Escape even when a checkbox or button has focus.
        Me.KeyPreview = True
        'Load title bar color
        LblTitle.BackColor = System.Drawing.Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
        LblTitle.ForeColor = System.Drawing.Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
        ' Expects the ls-style layout: index 0 is never examined, 1–3 are owner rwx, 4–6 group,
        ' 7–9 public. A letter only counts at its own slot, so "r" at index 2 is ignored. An empty
        ' string leaves every box unchecked; extra characters past index 9 are ignored.
        Dim T As Integer
        Dim TPermission As String
        For T = 0 To FilePermission.Length - 1
            TPermission = FilePermission.Substring(T, 1)
            If TPermission = "r" Then
                If T = 1 Then
                    ChkORead.Checked = True
                ElseIf T = 4 Then
                    ChkGRead.Checked = True
                ElseIf T = 7 Then
                    ChkPRead.Checked = True
                End If
            ElseIf TPermission = "w" Then
                If T = 2 Then
                    ChkOWrite.Checked = True
                ElseIf T = 5 Then
                    ChkGWrite.Checked = True
                ElseIf T = 8 Then
                    ChkPWrite.Checked = True
                End If
            ElseIf TPermission = "x" Then
                If T = 3 Then
                    ChkOExecute.Checked = True
                ElseIf T = 6 Then
                    ChkGExecute.Checked = True
                ElseIf T = 9 Then
                    ChkPExecute.Checked = True
                End If
            End If
        Next T
        ' Cleared after parsing so that only a press of OK puts a value back. Any other way of
        ' closing leaves it empty.
        FilePermission = ""
    End Sub

    ''' <summary>
    ''' Escape goes through the Close button's handler, so it cancels exactly as that button does.
    ''' </summary>
    Private Sub Permissionfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            BtnClose_Click(sender, e)
        End If
    End Sub
End Class
