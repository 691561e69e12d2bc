' Collects the details of a site to connect to, and lets the window be dragged by its title label.
' The Add button, or Enter in any text box, checks site name, host, user, password and port in
' that order and focuses the first blank one. When all are filled, it copies them, the login type
' and both paths into StrSiteName, strServerAddress, intPort, strUser, strPwd, StrLoginType,
' strLocalPath and StrServerPath, sets Frmflag to True and closes. Close, Exit and Escape set
' Frmflag to False instead, so a caller can tell whether those values were just written. The radio
' buttons swap the user name in and out through the text box's Tag.
Partial Public Class QuickConnectfrm

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	''' <summary>
	''' Cursor position inside LblTitle when the left button went down, in label coordinates.
	''' </summary>
	Dim Xpos, Ypos As Long
	''' <summary>
	''' The form shifts by how far the cursor has moved from the grab point. For a grab at X=10 and
	''' a move event at X=15, Left grows by 5, which puts the grab point back under the cursor, so
	''' Xpos stays valid for the next event.
	''' </summary>
	Private Sub LblTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseMove
		'If Left button was clicked
		If e.Button = Windows.Forms.MouseButtons.Left Then
			'Move form
			Me.Left = Me.Left - (Xpos - e.X)
			Me.Top = Me.Top - (Ypos - e.Y)
		End If
	End Sub

	Private Sub LblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseDown
		'Store coordinates
		Xpos = e.X
		Ypos = e.Y
	End Sub
	Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
		Frmflag = False
		Me.Close()
	End Sub

	Private Sub BtnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
		' Only the first blank field is reported, and a value of only spaces passes.
		If txtSiteName.Text = "" Then
			MessageBox.Show("Sitename can not be null", "Site Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			txtSiteName.Focus()
			Exit Sub
		ElseIf txtHostAddress.Text = "" Then
			MessageBox.Show("Host Address can not be null", "Site Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			txtHostAddress.Focus()
			Exit Sub
		ElseIf txtUserName.Text = "" Then
			MessageBox.Show("User name can not be null", "Site Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			txtUserName.Focus()
			Exit Sub
		ElseIf txtPwd.Text = "" Then
			MessageBox.Show("Password can not be null", "Site Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			txtPwd.Focus()
			Exit Sub
		ElseIf txtPort.Text = "" Then
			MessageBox.Show("Port can not be null", "Site Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			txtPort.Focus()
			Exit Sub
		Else
			' True tells the caller that the values set below come from an entry that passed every
			' check.
			Frmflag = True
			txtPwd.PasswordChar = ""
			StrSiteName = txtSiteName.Text
			strServerAddress = txtHostAddress.Text
			If txtPort.Text = "" Then
				intPort = Nothing
			Else
				' The text is converted implicitly; typed input is limited to digits by
				' txtPort_KeyPress.
				intPort = txtPort.Text
			End If
			strUser = txtUserName.Text
			strPwd = txtPwd.Text
			txtPwd.PasswordChar = "*"
			' Any state other than RdNormal checked counts as Anonymous.
			If RdNormal.Checked = True Then
				StrLoginType = "Normal"
			Else
				StrLoginType = "Anonymous"
			End If
			strLocalPath = TxtLocal.Text
			StrServerPath = TxtServer.Text
			Me.Close()
		End If
	End Sub

	Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
		Frmflag = False
		Me.Close()
	End Sub

	Private Sub QuickConnectfrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' KeyPreview lets the form see Escape before the focused control does, so
		' QuickConnectfrm_KeyDown works from any field.
		Me.KeyPreview = True
		LblTitle.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
		LblTitle.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
	End Sub

	''' <summary>
	''' Enter runs the same checks as the Add button, so a blank field still stops the form from
	''' closing.
	''' </summary>
	Private Sub SiteInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSiteName.KeyDown, txtUserName.KeyDown, txtPwd.KeyDown, txtPort.KeyDown, txtHostAddress.KeyDown, TxtServer.KeyDown, TxtLocal.KeyDown
		If e.KeyCode = Keys.Enter Then
			BtnAdd_Click(sender, e)
		End If
	End Sub

	Private Sub btnLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.Click
		Dim FolderBrowser As New BrowseForFolder.BrowseForFolder()
		FolderBrowser.Description = "Select desired folder..."
		FolderBrowser.StartPath = BrowseForFolder.BrowseForFolder.Locations.Desktop
		FolderBrowser.Style = BrowseForFolder.BrowseForFolder.Styles.StatusText
		If FolderBrowser.ShowDialog = DialogResult.OK Then
			' The folder only reaches strLocalPath if a later Add succeeds.
			TxtLocal.Text = FolderBrowser.Path
		End If
	End Sub

	Private Sub QuickConnectfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		If e.KeyCode = Keys.Escape Then
			BtnClose_Click(sender, e)
		End If
	End Sub

	Private Sub RdNormal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdNormal.Click
		' Only the placeholder is replaced, so a name typed after switching back is kept.
		If txtUserName.Text = "Anonymous" Then
			txtUserName.Text = txtUserName.Tag
		End If
	End Sub

	Private Sub RdAnonymous_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdAnonymous.Click
		' Saving only non-placeholder text keeps a second click from overwriting the saved name
		' with "Anonymous".
		If txtUserName.Text <> "Anonymous" Then txtUserName.Tag = txtUserName.Text
		txtUserName.Text = "Anonymous"
	End Sub

	Private Sub txtPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPort.KeyPress
		' Only digits and backspace get through, so with MaxLength 5 the port is
		' typed as at most five digits.
		If (e.KeyChar >= "0"c And e.KeyChar <= "9"c) Or e.KeyChar = ControlChars.Back Then
			e.Handled = False
		Else
			e.Handled = True
		End If
	End Sub

	Private Sub ChkMask_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkMask.CheckedChanged
		If ChkMask.Checked = True Then
			txtPwd.PasswordChar = "*"
		Else
			txtPwd.PasswordChar = ""
		End If
	End Sub

	Private Sub BtnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
		' The help file is taken from the application's startup folder and opened at the "Site
		' Explorer" keyword index entry.
		hlpConnect.HelpNamespace = Application.StartupPath & "\" & "EaZy FTP.chm"
		Help.ShowHelp(Me, hlpConnect.HelpNamespace, HelpNavigator.KeywordIndex, "Site Explorer")
	End Sub
End Class
