Partial Class Schedule
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DtpWhen As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnRemove As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.LblTitle = New System.Windows.Forms.Label
        Me.BtnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmbGroup = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.DtpWhen = New System.Windows.Forms.DateTimePicker
        Me.BtnOk = New System.Windows.Forms.Button
        Me.BtnRemove = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BtnClose.Location = New System.Drawing.Point(327, 1)
        Me.BtnClose.Size = New System.Drawing.Size(15, 14)
        Me.BtnClose.Text = "X"
        '
        'LblTitle
        '
        Me.LblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LblTitle.Size = New System.Drawing.Size(343, 18)
        Me.LblTitle.Text = "Make Schedule"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SlateGray
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(20, 34)
        Me.Label1.Size = New System.Drawing.Size(75, 20)
        Me.Label1.Text = "Group"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbGroup
        '
        Me.CmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGroup.Location = New System.Drawing.Point(95, 34)
        Me.CmbGroup.Size = New System.Drawing.Size(233, 20)
        Me.CmbGroup.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SlateGray
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(20, 62)
        Me.Label3.Size = New System.Drawing.Size(75, 20)
        Me.Label3.Text = "Run at"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DtpWhen
        '
        Me.DtpWhen.CustomFormat = "MM/dd/yyyy HH:mm"
        Me.DtpWhen.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpWhen.Location = New System.Drawing.Point(95, 62)
        Me.DtpWhen.Size = New System.Drawing.Size(233, 20)
        Me.DtpWhen.TabIndex = 1
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.SlateGray
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.ForeColor = System.Drawing.Color.White
        Me.BtnOk.Location = New System.Drawing.Point(159, 90)
        Me.BtnOk.Size = New System.Drawing.Size(55, 21)
        Me.BtnOk.TabIndex = 2
        Me.BtnOk.Text = "&Save"
        '
        'BtnRemove
        '
        Me.BtnRemove.BackColor = System.Drawing.Color.SlateGray
        Me.BtnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRemove.ForeColor = System.Drawing.Color.White
        Me.BtnRemove.Location = New System.Drawing.Point(216, 90)
        Me.BtnRemove.Size = New System.Drawing.Size(55, 21)
        Me.BtnRemove.TabIndex = 3
        Me.BtnRemove.Text = "&Remove"
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.SlateGray
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Location = New System.Drawing.Point(273, 90)
        Me.BtnExit.Size = New System.Drawing.Size(55, 21)
        Me.BtnExit.TabIndex = 4
        Me.BtnExit.Text = "&Close"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(5, 22)
        Me.Label2.Size = New System.Drawing.Size(333, 94)
        '
        'Schedule
        '
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(342, 120)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CmbGroup, Me.Label1, Me.DtpWhen, Me.Label3, Me.BtnClose, Me.LblTitle, Me.BtnOk, Me.BtnRemove, Me.BtnExit, Me.Label2})
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Schedule"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub
End Class
