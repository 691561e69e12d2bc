Partial Class Groupfrm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents LstGroups As System.Windows.Forms.ListBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.LblTitle = New System.Windows.Forms.Label
        Me.BtnClose = New System.Windows.Forms.Button
        Me.LstGroups = New System.Windows.Forms.ListBox
        Me.BtnOk = New System.Windows.Forms.Button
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
        Me.LblTitle.Text = "Open Group"
        '
        'LstGroups
        '
        Me.LstGroups.Location = New System.Drawing.Point(20, 32)
        Me.LstGroups.Size = New System.Drawing.Size(308, 108)
        Me.LstGroups.TabIndex = 0
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.SlateGray
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.ForeColor = System.Drawing.Color.White
        Me.BtnOk.Location = New System.Drawing.Point(216, 146)
        Me.BtnOk.Size = New System.Drawing.Size(55, 21)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "&Open"
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.SlateGray
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Location = New System.Drawing.Point(273, 146)
        Me.BtnExit.Size = New System.Drawing.Size(55, 21)
        Me.BtnExit.TabIndex = 2
        Me.BtnExit.Text = "&Close"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(5, 22)
        Me.Label2.Size = New System.Drawing.Size(333, 150)
        '
        'Groupfrm
        '
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(342, 176)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LstGroups, Me.BtnClose, Me.LblTitle, Me.BtnOk, Me.BtnExit, Me.Label2})
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Groupfrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub
End Class
