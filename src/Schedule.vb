Option Explicit On
Imports System.Xml

''' <summary>
''' Makes or edits a schedule in SchTimer.xml: one element per group, named as the group, whose
''' text is the date and time to run it. With SchMode "MAKE" the groups come from Schedule.xml;
''' with "EDIT" they come from SchTimer.xml and can be changed or removed. Saving a schedule turns
''' the scheduler on.
''' </summary>
Public Class Schedule
    Dim Xpos As Long
    Dim Ypos As Long
    ''' <summary>
    ''' TimerDoc holds SchTimer.xml for the whole dialog, and every read and write of a group's time
    ''' goes through it.
    ''' </summary>
    Dim TimerDoc As New XmlDocument

    Private Sub LblTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseMove
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Me.Left -= (Xpos - e.X)
        Me.Top -= (Ypos - e.Y)
    End Sub

    Private Sub LblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseDown
        Xpos = e.X
        Ypos = e.Y
    End Sub

    Private Sub Schedule_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        Me.LblTitle.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
        Me.LblTitle.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
        If IO.File.Exists(Application.StartupPath + "\SchTimer.xml") Then
            TimerDoc.Load(Application.StartupPath + "\SchTimer.xml")
        Else
            ' A missing file gives an empty Schedules root, so BtnOk_Click still has a root
            ' element to append to.
            TimerDoc.LoadXml("<Schedules></Schedules>")
        End If
        Dim source As New XmlDocument
        If SchMode = "EDIT" Then
            LblTitle.Text = "Edit Schedule"
            ' In edit mode the combo lists only groups that already have a schedule, since source
            ' is TimerDoc itself.
            source = TimerDoc
        ElseIf IO.File.Exists(Application.StartupPath + "\Schedule.xml") Then
            source.Load(Application.StartupPath + "\Schedule.xml")
        End If
        BtnRemove.Visible = SchMode = "EDIT"
        ' In make mode without Schedule.xml, source stays a fresh document with no root. The combo
        ' stays empty, and OK then does nothing.
        If source.DocumentElement Is Nothing Then Exit Sub
        For Each group As XmlNode In source.DocumentElement.ChildNodes
            If TypeOf group Is XmlElement Then CmbGroup.Items.Add(group.Name)
        Next
        ' Setting the index raises CmbGroup_SelectedIndexChanged, which loads that group's saved
        ' time into DtpWhen.
        If CmbGroup.Items.Count > 0 Then CmbGroup.SelectedIndex = 0
    End Sub

    Private Sub CmbGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGroup.SelectedIndexChanged
        Dim due As XmlNodeList = TimerDoc.GetElementsByTagName(CStr(CmbGroup.SelectedItem))
        ' A group with no saved time leaves DtpWhen at whatever it last showed. CDate reads the
        ' text in the current culture, the same format CStr wrote in BtnOk_Click.
        If due.Count > 0 Then DtpWhen.Value = CDate(due.Item(0).InnerText)
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        If CmbGroup.SelectedIndex < 0 Then Exit Sub
        Dim group As String = CStr(CmbGroup.SelectedItem)
        Dim due As XmlNodeList = TimerDoc.GetElementsByTagName(group)
        ' The element is created empty when it is missing and then looked up again, so one line
        ' sets the time for new and existing groups alike.
        If due.Count = 0 Then TimerDoc.DocumentElement.AppendChild(TimerDoc.CreateElement(group))
        TimerDoc.GetElementsByTagName(group).Item(0).InnerText = CStr(DtpWhen.Value)
        TimerDoc.Save(Application.StartupPath + "\SchTimer.xml")
        ' The scheduler being on is recorded in the Scheduler element of Sessions.xml as well as
        ' in EnableSchedule.
        EnableSchedule = "ON"
        Dim sessions As New XmlDocument
        sessions.Load(Application.StartupPath + "\Sessions.xml")
        sessions.GetElementsByTagName("Scheduler").Item(0).InnerText = EnableSchedule
        sessions.Save(Application.StartupPath + "\Sessions.xml")
        Me.Close()
    End Sub

    Private Sub BtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemove.Click
        If CmbGroup.SelectedIndex < 0 Then Exit Sub
        ' Remove is visible only in edit mode, where the combo came from TimerDoc, so the selected
        ' group has an element here.
        TimerDoc.DocumentElement.RemoveChild(TimerDoc.GetElementsByTagName(CStr(CmbGroup.SelectedItem)).Item(0))
        TimerDoc.Save(Application.StartupPath + "\SchTimer.xml")
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click, BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Schedule_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then BtnClose_Click(sender, e)
        ' Enter saves the selected group with the picked time, just as the OK button does.
        If e.KeyCode = Keys.Enter Then BtnOk_Click(sender, e)
    End Sub
End Class
