Option Explicit On
Imports System.Xml

''' <summary>
''' Lists the groups saved in Schedule.xml. With grpmode "OPEN" the chosen group is handed back
''' through schgrpname and queuereplace; with "DELETE" it is removed from Schedule.xml.
''' </summary>
Public Class Groupfrm
    Dim Xpos As Long
    Dim Ypos As Long
    ''' <summary>
    ''' GroupDoc keeps the loaded Schedule.xml so that a delete edits and saves that same document.
    ''' </summary>
    Dim GroupDoc As New XmlDocument

    Private Sub LblTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseMove
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Me.Left -= (Xpos - e.X)
        Me.Top -= (Ypos - e.Y)
    End Sub

    Private Sub LblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseDown
        Xpos = e.X
        Ypos = e.Y
    End Sub

    Private Sub Groupfrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        Me.LblTitle.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
        Me.LblTitle.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
        If grpmode = "DELETE" Then
            LblTitle.Text = "Delete Group"
            BtnOk.Text = "&Delete"
        End If
        ' This is reset on every load, so the caller sees True only when a group was picked in
        ' this showing. Delete mode and cancel leave it False.
        queuereplace = False
        If IO.File.Exists(Application.StartupPath + "\Schedule.xml") Then
            GroupDoc.Load(Application.StartupPath + "\Schedule.xml")
            For Each group As XmlNode In GroupDoc.DocumentElement.ChildNodes
                ' Only element children become groups. Comments and whitespace nodes under the
                ' root are skipped.
                If TypeOf group Is XmlElement Then LstGroups.Items.Add(group.Name)
            Next
        End If
        ' Preselecting the first group lets Enter or OK act at once. With no groups, SelectedIndex
        ' stays -1 and BtnOk_Click does nothing.
        If LstGroups.Items.Count > 0 Then LstGroups.SelectedIndex = 0
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        If LstGroups.SelectedIndex < 0 Then Exit Sub
        Dim group As String = CStr(LstGroups.SelectedItem)
        If grpmode = "OPEN" Then
            ' Confirmation is asked only when the queue holds files. Answering No returns with the
            ' dialog still open and nothing changed.
            If queueempty = False Then
                If MessageBox.Show("Replace the files in the queue with the group " & group, "EaZyFTP Messages", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
            End If
            schgrpname = group
            queuereplace = True
        ElseIf grpmode = "DELETE" Then
            ' GetElementsByTagName searches the whole document in order, and its first match is
            ' removed from the root before the file is rewritten.
            GroupDoc.DocumentElement.RemoveChild(GroupDoc.GetElementsByTagName(group).Item(0))
            GroupDoc.Save(Application.StartupPath + "\Schedule.xml")
        End If
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click, BtnExit.Click
        Me.Close()
    End Sub

    Private Sub LstGroups_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstGroups.DoubleClick
        ' A double-click selects the item under the pointer first, so this confirms that item.
        BtnOk_Click(sender, e)
    End Sub

    Private Sub Groupfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then BtnClose_Click(sender, e)
        ' With KeyPreview on, Enter reaches this handler from any control, including the list.
        If e.KeyCode = Keys.Enter Then BtnOk_Click(sender, e)
    End Sub
End Class
