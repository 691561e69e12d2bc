Partial Class Findfrm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtFind As System.Windows.Forms.TextBox
    Friend WithEvents ChkCase As System.Windows.Forms.CheckBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.LblTitle = New System.Windows.Forms.Label
        Me.BtnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtFind = New System.Windows.Forms.TextBox
        Me.ChkCase = New System.Windows.Forms.CheckBox
        Me.BtnOk = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LblTitle.Size = New System.Drawing.Size(343, 18)
        Me.LblTitle.Text = "Find"
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BtnClose.Location = New System.Drawing.Point(327, 1)
        Me.BtnClose.Size = New System.Drawing.Size(15, 14)
        Me.BtnClose.TabIndex = 5
        Me.BtnClose.Text = "X"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SlateGray
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(20, 34)
        Me.Label1.Size = New System.Drawing.Size(75, 18)
        Me.Label1.Text = "Find what"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtFind
        '
        Me.TxtFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFind.Location = New System.Drawing.Point(95, 34)
        Me.TxtFind.Size = New System.Drawing.Size(233, 18)
        Me.TxtFind.TabIndex = 0
        '
        'ChkCase
        '
        Me.ChkCase.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkCase.Location = New System.Drawing.Point(95, 58)
        Me.ChkCase.Size = New System.Drawing.Size(150, 18)
        Me.ChkCase.TabIndex = 1
        Me.ChkCase.Text = "Ignore case"
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.SlateGray
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.ForeColor = System.Drawing.Color.White
        Me.BtnOk.Location = New System.Drawing.Point(216, 82)
        Me.BtnOk.Size = New System.Drawing.Size(55, 21)
        Me.BtnOk.TabIndex = 2
        Me.BtnOk.Text = "&Find"
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.SlateGray
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Location = New System.Drawing.Point(273, 82)
        Me.BtnExit.Size = New System.Drawing.Size(55, 21)
        Me.BtnExit.TabIndex = 3
        Me.BtnExit.Text = "&Close"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(5, 22)
        Me.Label2.Size = New System.Drawing.Size(333, 86)
        '
        'Findfrm
        '
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(342, 112)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ChkCase, Me.TxtFind, Me.Label1, Me.BtnClose, Me.LblTitle, Me.BtnOk, Me.BtnExit, Me.Label2})
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Findfrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub
End Class
