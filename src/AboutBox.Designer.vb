Partial Public Class AboutBox
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblBack As System.Windows.Forms.Label
    Friend WithEvents LblMadeBy As System.Windows.Forms.Label
    Friend WithEvents LblWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents LblVer As System.Windows.Forms.Label
    Friend WithEvents PictEazy As System.Windows.Forms.PictureBox
    Friend WithEvents LblCopy As System.Windows.Forms.Label
    Friend WithEvents LblMail As System.Windows.Forms.LinkLabel
    Friend WithEvents LblWebSite As System.Windows.Forms.Label
    Friend WithEvents LblMailTo As System.Windows.Forms.Label
    Friend WithEvents LblCompany As System.Windows.Forms.Label
    Friend WithEvents LblEazy As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AboutBox))
        Me.LblWebSite = New System.Windows.Forms.Label()
        Me.LblMailTo = New System.Windows.Forms.Label()
        Me.LblBack = New System.Windows.Forms.Label()
        Me.LblMadeBy = New System.Windows.Forms.Label()
        Me.LblWeb = New System.Windows.Forms.LinkLabel()
        Me.LblVer = New System.Windows.Forms.Label()
        Me.PictEazy = New System.Windows.Forms.PictureBox()
        Me.LblCopy = New System.Windows.Forms.Label()
        Me.LblMail = New System.Windows.Forms.LinkLabel()
        Me.LblCompany = New System.Windows.Forms.Label()
        Me.LblEazy = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LblWebSite
        '
        Me.LblWebSite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.LblWebSite.Location = New System.Drawing.Point(64, 301)
        Me.LblWebSite.Name = "LblWebSite"
        Me.LblWebSite.Size = New System.Drawing.Size(140, 18)
        Me.LblWebSite.TabIndex = 1
        Me.LblWebSite.Text = "Web Site : "
        '
        'LblMailTo
        '
        Me.LblMailTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.LblMailTo.Location = New System.Drawing.Point(64, 286)
        Me.LblMailTo.Name = "LblMailTo"
        Me.LblMailTo.Size = New System.Drawing.Size(140, 18)
        Me.LblMailTo.TabIndex = 2
        Me.LblMailTo.Text = "Mail     Me At : "
        '
        'LblBack
        '
        Me.LblBack.BackColor = System.Drawing.Color.White
        Me.LblBack.Image = CType(resources.GetObject("LblBack.Image"), System.Drawing.Image)
        Me.LblBack.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LblBack.Location = New System.Drawing.Point(-1, -1)
        Me.LblBack.Name = "LblBack"
        Me.LblBack.Size = New System.Drawing.Size(384, 100)
        Me.LblBack.TabIndex = 3
        '
        'LblMadeBy
        '
        Me.LblMadeBy.Location = New System.Drawing.Point(11, 253)
        Me.LblMadeBy.Name = "LblMadeBy"
        Me.LblMadeBy.Size = New System.Drawing.Size(351, 14)
        Me.LblMadeBy.TabIndex = 5
        Me.LblMadeBy.Text = "*  Made By John Doe using VB.NET Framework and some API Calls."
        '
        'LblWeb
        '
        Me.LblWeb.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblWeb.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.LblWeb.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LblWeb.LinkColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.LblWeb.Location = New System.Drawing.Point(201, 299)
        Me.LblWeb.Name = "LblWeb"
        Me.LblWeb.Size = New System.Drawing.Size(134, 18)
        Me.LblWeb.TabIndex = 7
        Me.LblWeb.TabStop = True
        Me.LblWeb.Text = "WWW.JOHNDOE.EXAMPLE"
        '
        'LblVer
        '
        Me.LblVer.BackColor = System.Drawing.Color.Transparent
        Me.LblVer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.LblVer.Location = New System.Drawing.Point(163, 124)
        Me.LblVer.Name = "LblVer"
        Me.LblVer.Size = New System.Drawing.Size(170, 18)
        Me.LblVer.TabIndex = 8
        Me.LblVer.Text = "Version 1.07 Release 1"
        Me.LblVer.Visible = False
        '
        'PictEazy
        '
        Me.PictEazy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictEazy.Image = CType(resources.GetObject("PictEazy.Image"), System.Drawing.Image)
        Me.PictEazy.Location = New System.Drawing.Point(11, 9)
        Me.PictEazy.Name = "PictEazy"
        Me.PictEazy.Size = New System.Drawing.Size(64, 64)
        Me.PictEazy.TabIndex = 9
        Me.PictEazy.TabStop = False
        '
        'LblCopy
        '
        Me.LblCopy.Location = New System.Drawing.Point(8, 347)
        Me.LblCopy.Name = "LblCopy"
        Me.LblCopy.Size = New System.Drawing.Size(367, 18)
        Me.LblCopy.TabIndex = 10
        '
        'LblMail
        '
        Me.LblMail.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblMail.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.LblMail.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LblMail.LinkColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.LblMail.Location = New System.Drawing.Point(201, 284)
        Me.LblMail.Name = "LblMail"
        Me.LblMail.Size = New System.Drawing.Size(134, 18)
        Me.LblMail.TabIndex = 11
        Me.LblMail.TabStop = True
        Me.LblMail.Text = "JOHN.DOE@MAIL.EXAMPLE"
        '
        'LblCompany
        '
        Me.LblCompany.BackColor = System.Drawing.Color.Transparent
        Me.LblCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.LblCompany.Location = New System.Drawing.Point(16, 229)
        Me.LblCompany.Name = "LblCompany"
        Me.LblCompany.Size = New System.Drawing.Size(308, 17)
        Me.LblCompany.TabIndex = 12
        Me.LblCompany.Text = "*  Company - ( EXAMPLECO LTD )"
        '
        'LblEazy
        '
        Me.LblEazy.BackColor = System.Drawing.Color.Transparent
        Me.LblEazy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.LblEazy.Location = New System.Drawing.Point(79, 9)
        Me.LblEazy.Name = "LblEazy"
        Me.LblEazy.Size = New System.Drawing.Size(146, 21)
        Me.LblEazy.TabIndex = 13
        Me.LblEazy.Text = "EaZy FTP Pro"
        '
        'AboutBox
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(383, 375)
        Me.Controls.Add(Me.LblEazy)
        Me.Controls.Add(Me.LblCompany)
        Me.Controls.Add(Me.LblMadeBy)
        Me.Controls.Add(Me.LblMail)
        Me.Controls.Add(Me.LblCopy)
        Me.Controls.Add(Me.LblVer)
        Me.Controls.Add(Me.LblWebSite)
        Me.Controls.Add(Me.LblMailTo)
        Me.Controls.Add(Me.LblWeb)
        Me.Controls.Add(Me.PictEazy)
        Me.Controls.Add(Me.LblBack)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.KeyPreview = True
        Me.Name = "AboutBox"
        Me.Text = "About"
        Me.ResumeLayout(False)

    End Sub

End Class
