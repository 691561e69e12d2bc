Partial Public Class QuickConnectfrm
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Friend WithEvents TxtServer As System.Windows.Forms.TextBox
	Friend WithEvents TxtLocal As System.Windows.Forms.TextBox
	Friend WithEvents RdAnonymous As System.Windows.Forms.RadioButton
	Friend WithEvents RdNormal As System.Windows.Forms.RadioButton
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents txtHostAddress As System.Windows.Forms.TextBox
	Friend WithEvents btnLog As System.Windows.Forms.Button
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents txtUserName As System.Windows.Forms.TextBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtSiteName As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents BtnAdd As System.Windows.Forms.Button
	Friend WithEvents txtPwd As System.Windows.Forms.TextBox
	Friend WithEvents LblTitle As System.Windows.Forms.Label
	Friend WithEvents txtPort As System.Windows.Forms.TextBox
	Friend WithEvents BtnClose As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents BtnExit As System.Windows.Forms.Button
	Friend WithEvents BtnHelp As System.Windows.Forms.Button
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents ChkMask As System.Windows.Forms.CheckBox
	Friend WithEvents hlpConnect As System.Windows.Forms.HelpProvider
	Friend WithEvents Label8 As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(QuickConnectfrm))
		Me.LblTitle = New System.Windows.Forms.Label()
		Me.BtnClose = New System.Windows.Forms.Button()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.BtnAdd = New System.Windows.Forms.Button()
		Me.BtnExit = New System.Windows.Forms.Button()
		Me.BtnHelp = New System.Windows.Forms.Button()
		Me.txtSiteName = New System.Windows.Forms.TextBox()
		Me.txtUserName = New System.Windows.Forms.TextBox()
		Me.txtPwd = New System.Windows.Forms.TextBox()
		Me.txtPort = New System.Windows.Forms.TextBox()
		Me.txtHostAddress = New System.Windows.Forms.TextBox()
		Me.RdNormal = New System.Windows.Forms.RadioButton()
		Me.RdAnonymous = New System.Windows.Forms.RadioButton()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.TxtLocal = New System.Windows.Forms.TextBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.TxtServer = New System.Windows.Forms.TextBox()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.btnLog = New System.Windows.Forms.Button()
		Me.ChkMask = New System.Windows.Forms.CheckBox()
		Me.hlpConnect = New System.Windows.Forms.HelpProvider()
		Me.SuspendLayout()
		'
		'LblTitle
		'
		Me.LblTitle.BackColor = System.Drawing.Color.FromArgb(CType(21, Byte), CType(98, Byte), CType(175, Byte))
		Me.LblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LblTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LblTitle.ForeColor = System.Drawing.Color.White
		Me.LblTitle.Image = CType(resources.GetObject("LblTitle.Image"), System.Drawing.Bitmap)
		Me.LblTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.LblTitle.Location = New System.Drawing.Point(0, -1)
		Me.LblTitle.Name = "LblTitle"
		Me.LblTitle.Size = New System.Drawing.Size(385, 18)
		Me.LblTitle.TabIndex = 0
		Me.LblTitle.Text = " Folder Name *                                                 EaZyFtp*"
		Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'BtnClose
		'
		Me.BtnClose.BackColor = System.Drawing.Color.WhiteSmoke
		Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.BtnClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnClose.ForeColor = System.Drawing.SystemColors.Desktop
		Me.BtnClose.Location = New System.Drawing.Point(371, 1)
		Me.BtnClose.Name = "BtnClose"
		Me.BtnClose.Size = New System.Drawing.Size(13, 14)
		Me.BtnClose.TabIndex = 8
		Me.BtnClose.Text = "X"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.SlateGray
		Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.White
		Me.Label1.Location = New System.Drawing.Point(9, 32)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(109, 21)
		Me.Label1.TabIndex = 3
		Me.Label1.Text = "Name of the site "
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.SlateGray
		Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.White
		Me.Label2.Location = New System.Drawing.Point(9, 58)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(109, 21)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = "FTP Hostaddress "
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.SlateGray
		Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.White
		Me.Label3.Location = New System.Drawing.Point(9, 84)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(109, 21)
		Me.Label3.TabIndex = 6
		Me.Label3.Text = "User Name         "
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.SlateGray
		Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.White
		Me.Label4.Location = New System.Drawing.Point(9, 110)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(109, 21)
		Me.Label4.TabIndex = 8
		Me.Label4.Text = "Password           "
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.SlateGray
		Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.White
		Me.Label5.Location = New System.Drawing.Point(9, 136)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(109, 21)
		Me.Label5.TabIndex = 10
		Me.Label5.Text = "Port                   "
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'BtnAdd
		'
		Me.BtnAdd.BackColor = System.Drawing.Color.SlateGray
		Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BtnAdd.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnAdd.ForeColor = System.Drawing.Color.White
		Me.BtnAdd.Location = New System.Drawing.Point(96, 220)
		Me.BtnAdd.Name = "BtnAdd"
		Me.BtnAdd.Size = New System.Drawing.Size(59, 21)
		Me.BtnAdd.TabIndex = 10
		Me.BtnAdd.Text = "&Add"
		'
		'BtnExit
		'
		Me.BtnExit.BackColor = System.Drawing.Color.SlateGray
		Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BtnExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnExit.ForeColor = System.Drawing.Color.White
		Me.BtnExit.Location = New System.Drawing.Point(218, 220)
		Me.BtnExit.Name = "BtnExit"
		Me.BtnExit.Size = New System.Drawing.Size(59, 21)
		Me.BtnExit.TabIndex = 12
		Me.BtnExit.Text = "&Cancel"
		'
		'BtnHelp
		'
		Me.BtnHelp.BackColor = System.Drawing.Color.SlateGray
		Me.BtnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BtnHelp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnHelp.ForeColor = System.Drawing.Color.White
		Me.BtnHelp.Location = New System.Drawing.Point(157, 220)
		Me.BtnHelp.Name = "BtnHelp"
		Me.BtnHelp.Size = New System.Drawing.Size(59, 21)
		Me.BtnHelp.TabIndex = 11
		Me.BtnHelp.Text = "&Help"
		'
		'txtSiteName
		'
		Me.txtSiteName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtSiteName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSiteName.Location = New System.Drawing.Point(118, 32)
		Me.txtSiteName.Name = "txtSiteName"
		Me.txtSiteName.Size = New System.Drawing.Size(258, 21)
		Me.txtSiteName.TabIndex = 0
		Me.txtSiteName.Text = ""
		'
		'txtUserName
		'
		Me.txtUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtUserName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtUserName.Location = New System.Drawing.Point(118, 84)
		Me.txtUserName.Name = "txtUserName"
		Me.txtUserName.Size = New System.Drawing.Size(258, 21)
		Me.txtUserName.TabIndex = 2
		Me.txtUserName.Text = ""
		'
		'txtPwd
		'
		Me.txtPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtPwd.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPwd.Location = New System.Drawing.Point(118, 110)
		Me.txtPwd.Name = "txtPwd"
		Me.txtPwd.PasswordChar = Microsoft.VisualBasic.ChrW(42)
		Me.txtPwd.Size = New System.Drawing.Size(201, 21)
		Me.txtPwd.TabIndex = 3
		Me.txtPwd.Text = ""
		'
		'txtPort
		'
		Me.txtPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtPort.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPort.Location = New System.Drawing.Point(118, 136)
		Me.txtPort.MaxLength = 5
		Me.txtPort.Name = "txtPort"
		Me.txtPort.Size = New System.Drawing.Size(66, 21)
		Me.txtPort.TabIndex = 4
		Me.txtPort.Text = "21"
		'
		'txtHostAddress
		'
		Me.txtHostAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtHostAddress.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHostAddress.Location = New System.Drawing.Point(118, 58)
		Me.txtHostAddress.Name = "txtHostAddress"
		Me.txtHostAddress.Size = New System.Drawing.Size(258, 21)
		Me.txtHostAddress.TabIndex = 1
		Me.txtHostAddress.Text = ""
		'
		'RdNormal
		'
		Me.RdNormal.BackColor = System.Drawing.Color.Gainsboro
		Me.RdNormal.Checked = True
		Me.RdNormal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.RdNormal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RdNormal.ForeColor = System.Drawing.SystemColors.Highlight
		Me.RdNormal.Location = New System.Drawing.Point(203, 139)
		Me.RdNormal.Name = "RdNormal"
		Me.RdNormal.Size = New System.Drawing.Size(64, 16)
		Me.RdNormal.TabIndex = 5
		Me.RdNormal.TabStop = True
		Me.RdNormal.Text = "Normal"
		'
		'RdAnonymous
		'
		Me.RdAnonymous.BackColor = System.Drawing.Color.Gainsboro
		Me.RdAnonymous.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.RdAnonymous.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RdAnonymous.ForeColor = System.Drawing.SystemColors.Highlight
		Me.RdAnonymous.Location = New System.Drawing.Point(283, 139)
		Me.RdAnonymous.Name = "RdAnonymous"
		Me.RdAnonymous.Size = New System.Drawing.Size(88, 16)
		Me.RdAnonymous.TabIndex = 6
		Me.RdAnonymous.Text = "Anonymous"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Gainsboro
		Me.Label7.ForeColor = System.Drawing.Color.Gainsboro
		Me.Label7.Location = New System.Drawing.Point(4, 16)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(376, 228)
		Me.Label7.TabIndex = 31
		'
		'TxtLocal
		'
		Me.TxtLocal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TxtLocal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtLocal.Location = New System.Drawing.Point(118, 163)
		Me.TxtLocal.Name = "TxtLocal"
		Me.TxtLocal.Size = New System.Drawing.Size(233, 21)
		Me.TxtLocal.TabIndex = 7
		Me.TxtLocal.Text = ""
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.SlateGray
		Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.White
		Me.Label6.Location = New System.Drawing.Point(9, 163)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(109, 21)
		Me.Label6.TabIndex = 33
		Me.Label6.Text = "Local Path          "
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'TxtServer
		'
		Me.TxtServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TxtServer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtServer.Location = New System.Drawing.Point(118, 190)
		Me.TxtServer.Name = "TxtServer"
		Me.TxtServer.Size = New System.Drawing.Size(258, 21)
		Me.TxtServer.TabIndex = 9
		Me.TxtServer.Text = ""
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.SlateGray
		Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.White
		Me.Label8.Location = New System.Drawing.Point(9, 190)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(109, 21)
		Me.Label8.TabIndex = 35
		Me.Label8.Text = "Server Path       "
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'btnLog
		'
		Me.btnLog.BackColor = System.Drawing.SystemColors.ActiveBorder
		Me.btnLog.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.btnLog.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnLog.Image = CType(resources.GetObject("btnLog.Image"), System.Drawing.Bitmap)
		Me.btnLog.Location = New System.Drawing.Point(352, 163)
		Me.btnLog.Name = "btnLog"
		Me.btnLog.Size = New System.Drawing.Size(23, 21)
		Me.btnLog.TabIndex = 8
		'
		'ChkMask
		'
		Me.ChkMask.BackColor = System.Drawing.Color.Gainsboro
		Me.ChkMask.Checked = True
		Me.ChkMask.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ChkMask.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ChkMask.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChkMask.ForeColor = System.Drawing.SystemColors.Highlight
		Me.ChkMask.Location = New System.Drawing.Point(324, 114)
		Me.ChkMask.Name = "ChkMask"
		Me.ChkMask.Size = New System.Drawing.Size(49, 12)
		Me.ChkMask.TabIndex = 36
		Me.ChkMask.Text = "Mask"
		'
		'QuickConnectfrm
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(385, 253)
		Me.ControlBox = False
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ChkMask, Me.btnLog, Me.TxtServer, Me.Label8, Me.TxtLocal, Me.Label6, Me.RdAnonymous, Me.RdNormal, Me.txtHostAddress, Me.txtPort, Me.txtPwd, Me.txtUserName, Me.txtSiteName, Me.BtnHelp, Me.BtnExit, Me.BtnAdd, Me.Label5, Me.Label4, Me.Label3, Me.Label2, Me.Label1, Me.BtnClose, Me.LblTitle, Me.Label7})
		Me.ForeColor = System.Drawing.Color.GhostWhite
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Name = "QuickConnectfrm"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.ResumeLayout(False)

	End Sub

End Class
