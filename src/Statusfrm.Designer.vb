<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Statusfrm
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Statusfrm))
        Me.BtnClose = New System.Windows.Forms.Button
        Me.LblTitle = New System.Windows.Forms.Label
        Me.TransPan = New System.Windows.Forms.Panel
        Me.btnSkip = New System.Windows.Forms.Button
        Me.btnRename = New System.Windows.Forms.Button
        Me.btnOverwrite = New System.Windows.Forms.Button
        Me.ChkAll = New System.Windows.Forms.CheckBox
        Me.LblFile = New System.Windows.Forms.Label
        Me.StatusPan = New System.Windows.Forms.Panel
        Me.LblRetries = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LblReconnect = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.LblKeepalive = New System.Windows.Forms.Label
        Me.Lbl = New System.Windows.Forms.Label
        Me.lblTransfered = New System.Windows.Forms.Label
        Me.LblTrans = New System.Windows.Forms.Label
        Me.LblFirewall = New System.Windows.Forms.Label
        Me.LblConStatus = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LblHost = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SchedulePan = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAppend = New System.Windows.Forms.Button
        Me.btnReplace = New System.Windows.Forms.Button
        Me.lblGroupName = New System.Windows.Forms.Label
        Me.TransPan.SuspendLayout()
        Me.StatusPan.SuspendLayout()
        Me.SchedulePan.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.SystemColors.Desktop
        Me.BtnClose.Location = New System.Drawing.Point(422, 1)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(13, 14)
        Me.BtnClose.TabIndex = 3
        Me.BtnClose.Text = "X"
        '
        'LblTitle
        '
        Me.LblTitle.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Image = CType(resources.GetObject("LblTitle.Image"), System.Drawing.Image)
        Me.LblTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(437, 18)
        Me.LblTitle.TabIndex = 2
        Me.LblTitle.Text = "     Connection Status *                                                   EaZy FT" & _
            "P *"
        '
        'TransPan
        '
        Me.TransPan.BackColor = System.Drawing.Color.Gainsboro
        Me.TransPan.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSkip, Me.btnRename, Me.btnOverwrite, Me.ChkAll, Me.LblFile})
        Me.TransPan.Location = New System.Drawing.Point(5, 23)
        Me.TransPan.Name = "TransPan"
        Me.TransPan.Size = New System.Drawing.Size(426, 97)
        Me.TransPan.TabIndex = 37
        '
        'btnSkip
        '
        Me.btnSkip.BackColor = System.Drawing.Color.SlateGray
        Me.btnSkip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkip.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkip.ForeColor = System.Drawing.Color.White
        Me.btnSkip.Location = New System.Drawing.Point(240, 40)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Size = New System.Drawing.Size(76, 22)
        Me.btnSkip.TabIndex = 2
        Me.btnSkip.Text = "&Skip"
        '
        'btnRename
        '
        Me.btnRename.BackColor = System.Drawing.Color.SlateGray
        Me.btnRename.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRename.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRename.ForeColor = System.Drawing.Color.White
        Me.btnRename.Location = New System.Drawing.Point(146, 40)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(76, 22)
        Me.btnRename.TabIndex = 1
        Me.btnRename.Text = "&Rename"
        '
        'btnOverwrite
        '
        Me.btnOverwrite.BackColor = System.Drawing.Color.SlateGray
        Me.btnOverwrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOverwrite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOverwrite.ForeColor = System.Drawing.Color.White
        Me.btnOverwrite.Location = New System.Drawing.Point(52, 40)
        Me.btnOverwrite.Name = "btnOverwrite"
        Me.btnOverwrite.Size = New System.Drawing.Size(76, 22)
        Me.btnOverwrite.TabIndex = 0
        Me.btnOverwrite.Text = "&Overwrite"
        '
        'ChkAll
        '
        Me.ChkAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkAll.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAll.Location = New System.Drawing.Point(340, 38)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.Size = New System.Drawing.Size(40, 24)
        Me.ChkAll.TabIndex = 3
        Me.ChkAll.Text = "All"
        '
        'LblFile
        '
        Me.LblFile.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFile.Location = New System.Drawing.Point(8, 8)
        Me.LblFile.Name = "LblFile"
        Me.LblFile.Size = New System.Drawing.Size(408, 16)
        Me.LblFile.TabIndex = 4
        Me.LblFile.Text = "Exist"
        '
        'StatusPan
        '
        Me.StatusPan.BackColor = System.Drawing.Color.Gainsboro
        Me.StatusPan.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblRetries, Me.Label8, Me.LblReconnect, Me.Label10, Me.LblKeepalive, Me.Lbl, Me.lblTransfered, Me.LblTrans, Me.LblFirewall, Me.LblConStatus, Me.Label5, Me.Label4, Me.LblHost, Me.Label2})
        Me.StatusPan.Location = New System.Drawing.Point(6, 24)
        Me.StatusPan.Name = "StatusPan"
        Me.StatusPan.Size = New System.Drawing.Size(425, 97)
        Me.StatusPan.TabIndex = 38
        '
        'LblRetries
        '
        Me.LblRetries.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblRetries.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRetries.Location = New System.Drawing.Point(317, 75)
        Me.LblRetries.Name = "LblRetries"
        Me.LblRetries.Size = New System.Drawing.Size(104, 18)
        Me.LblRetries.TabIndex = 50
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.SlateGray
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(205, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 18)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Connection Retries"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblReconnect
        '
        Me.LblReconnect.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblReconnect.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblReconnect.Location = New System.Drawing.Point(114, 75)
        Me.LblReconnect.Name = "LblReconnect"
        Me.LblReconnect.Size = New System.Drawing.Size(88, 18)
        Me.LblReconnect.TabIndex = 48
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.SlateGray
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(2, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 18)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Reconnect Count"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblKeepalive
        '
        Me.LblKeepalive.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblKeepalive.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblKeepalive.Location = New System.Drawing.Point(317, 51)
        Me.LblKeepalive.Name = "LblKeepalive"
        Me.LblKeepalive.Size = New System.Drawing.Size(104, 18)
        Me.LblKeepalive.TabIndex = 46
        '
        'Lbl
        '
        Me.Lbl.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl.ForeColor = System.Drawing.Color.White
        Me.Lbl.Location = New System.Drawing.Point(205, 51)
        Me.Lbl.Name = "Lbl"
        Me.Lbl.Size = New System.Drawing.Size(112, 18)
        Me.Lbl.TabIndex = 45
        Me.Lbl.Text = "Keepalive count"
        Me.Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTransfered
        '
        Me.lblTransfered.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblTransfered.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransfered.Location = New System.Drawing.Point(114, 51)
        Me.lblTransfered.Name = "lblTransfered"
        Me.lblTransfered.Size = New System.Drawing.Size(88, 18)
        Me.lblTransfered.TabIndex = 44
        '
        'LblTrans
        '
        Me.LblTrans.BackColor = System.Drawing.Color.SlateGray
        Me.LblTrans.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTrans.ForeColor = System.Drawing.Color.White
        Me.LblTrans.Location = New System.Drawing.Point(2, 51)
        Me.LblTrans.Name = "LblTrans"
        Me.LblTrans.Size = New System.Drawing.Size(112, 18)
        Me.LblTrans.TabIndex = 43
        Me.LblTrans.Text = "File Transfer"
        Me.LblTrans.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFirewall
        '
        Me.LblFirewall.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblFirewall.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFirewall.Location = New System.Drawing.Point(317, 27)
        Me.LblFirewall.Name = "LblFirewall"
        Me.LblFirewall.Size = New System.Drawing.Size(104, 18)
        Me.LblFirewall.TabIndex = 42
        '
        'LblConStatus
        '
        Me.LblConStatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblConStatus.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConStatus.Location = New System.Drawing.Point(114, 27)
        Me.LblConStatus.Name = "LblConStatus"
        Me.LblConStatus.Size = New System.Drawing.Size(88, 18)
        Me.LblConStatus.TabIndex = 41
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SlateGray
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(205, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 18)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Proxy Enabled"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SlateGray
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(2, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 18)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Connection Status"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblHost
        '
        Me.LblHost.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblHost.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHost.Location = New System.Drawing.Point(114, 3)
        Me.LblHost.Name = "LblHost"
        Me.LblHost.Size = New System.Drawing.Size(307, 18)
        Me.LblHost.TabIndex = 38
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SlateGray
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(2, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 18)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Host Address"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SchedulePan
        '
        Me.SchedulePan.BackColor = System.Drawing.Color.Gainsboro
        Me.SchedulePan.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnCancel, Me.btnAppend, Me.btnReplace, Me.lblGroupName})
        Me.SchedulePan.Location = New System.Drawing.Point(5, 22)
        Me.SchedulePan.Name = "SchedulePan"
        Me.SchedulePan.Size = New System.Drawing.Size(426, 97)
        Me.SchedulePan.TabIndex = 39
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.SlateGray
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(266, 44)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(76, 22)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Skip"
        '
        'btnAppend
        '
        Me.btnAppend.BackColor = System.Drawing.Color.SlateGray
        Me.btnAppend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAppend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAppend.ForeColor = System.Drawing.Color.White
        Me.btnAppend.Location = New System.Drawing.Point(160, 44)
        Me.btnAppend.Name = "btnAppend"
        Me.btnAppend.Size = New System.Drawing.Size(76, 22)
        Me.btnAppend.TabIndex = 1
        Me.btnAppend.Text = "&Append"
        '
        'btnReplace
        '
        Me.btnReplace.BackColor = System.Drawing.Color.SlateGray
        Me.btnReplace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReplace.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReplace.ForeColor = System.Drawing.Color.White
        Me.btnReplace.Location = New System.Drawing.Point(52, 44)
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(76, 22)
        Me.btnReplace.TabIndex = 0
        Me.btnReplace.Text = "&Replace"
        '
        'lblGroupName
        '
        Me.lblGroupName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroupName.Location = New System.Drawing.Point(8, 8)
        Me.lblGroupName.Name = "lblGroupName"
        Me.lblGroupName.Size = New System.Drawing.Size(408, 40)
        Me.lblGroupName.TabIndex = 4
        Me.lblGroupName.Text = "Exist"
        '
        'Statusfrm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(436, 124)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.BtnClose, Me.LblTitle, Me.SchedulePan, Me.TransPan, Me.StatusPan})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Statusfrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TransPan.ResumeLayout(False)
        Me.StatusPan.ResumeLayout(False)
        Me.SchedulePan.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lbl As System.Windows.Forms.Label
    Friend WithEvents btnRename As System.Windows.Forms.Button
    Friend WithEvents ChkAll As System.Windows.Forms.CheckBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents TransPan As System.Windows.Forms.Panel
    Friend WithEvents LblFile As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblRetries As System.Windows.Forms.Label
    Friend WithEvents LblReconnect As System.Windows.Forms.Label
    Friend WithEvents LblKeepalive As System.Windows.Forms.Label
    Friend WithEvents btnOverwrite As System.Windows.Forms.Button
    Friend WithEvents LblTrans As System.Windows.Forms.Label
    Friend WithEvents LblFirewall As System.Windows.Forms.Label
    Friend WithEvents LblHost As System.Windows.Forms.Label
    Friend WithEvents SchedulePan As System.Windows.Forms.Panel
    Friend WithEvents btnSkip As System.Windows.Forms.Button
    Friend WithEvents btnReplace As System.Windows.Forms.Button
    Friend WithEvents btnAppend As System.Windows.Forms.Button
    Friend WithEvents LblConStatus As System.Windows.Forms.Label
    Friend WithEvents lblTransfered As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblGroupName As System.Windows.Forms.Label
    Friend WithEvents StatusPan As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
