Partial Public Class AboutUs
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Linkmahesh As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Linkprireto As System.Windows.Forms.LinkLabel
    Friend WithEvents OpacityTmr As System.Windows.Forms.Timer
    Friend WithEvents LblClose As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblLinkCRM As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LblS As System.Windows.Forms.Label
    Friend WithEvents LblSecured As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblSimple As System.Windows.Forms.Label
    Friend WithEvents LblSmart As System.Windows.Forms.Label
    Friend WithEvents LblFtp As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblTrial As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblFtp = New System.Windows.Forms.Label
        Me.LblLinkCRM = New System.Windows.Forms.LinkLabel
        Me.LblClose = New System.Windows.Forms.Label
        Me.LblTrial = New System.Windows.Forms.Label
        Me.OpacityTmr = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LblS = New System.Windows.Forms.Label
        Me.LblSecured = New System.Windows.Forms.Label
        Me.LblSimple = New System.Windows.Forms.Label
        Me.LblSmart = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Linkprireto = New System.Windows.Forms.LinkLabel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Linkmahesh = New System.Windows.Forms.LinkLabel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Label1.Location = New System.Drawing.Point(10, 239)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(344, 26)
        Me.Label1.TabIndex = 0
        '
        'LblFtp
        '
        Me.LblFtp.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.LblFtp.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFtp.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblFtp.Location = New System.Drawing.Point(136, 40)
        Me.LblFtp.Name = "LblFtp"
        Me.LblFtp.Size = New System.Drawing.Size(207, 40)
        Me.LblFtp.TabIndex = 1
        Me.LblFtp.Text = "EaZy FTP . . . . "
        '
        'LblLinkCRM
        '
        Me.LblLinkCRM.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LblLinkCRM.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LblLinkCRM.Cursor = System.Windows.Forms.Cursors.NoMoveHoriz
        Me.LblLinkCRM.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLinkCRM.LinkColor = System.Drawing.Color.Blue
        Me.LblLinkCRM.Location = New System.Drawing.Point(175, 245)
        Me.LblLinkCRM.Name = "LblLinkCRM"
        Me.LblLinkCRM.Size = New System.Drawing.Size(174, 16)
        Me.LblLinkCRM.TabIndex = 2
        Me.LblLinkCRM.TabStop = True
        Me.LblLinkCRM.Text = "https://www.softwarevendor.example/"
        Me.LblLinkCRM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblClose
        '
        Me.LblClose.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LblClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblClose.ForeColor = System.Drawing.Color.Blue
        Me.LblClose.Location = New System.Drawing.Point(16, 246)
        Me.LblClose.Name = "LblClose"
        Me.LblClose.Size = New System.Drawing.Size(40, 16)
        Me.LblClose.TabIndex = 3
        Me.LblClose.Text = "&Close"
        '
        'LblTrial
        '
        Me.LblTrial.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.LblTrial.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTrial.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblTrial.Location = New System.Drawing.Point(143, 72)
        Me.LblTrial.Name = "LblTrial"
        Me.LblTrial.Size = New System.Drawing.Size(86, 16)
        Me.LblTrial.TabIndex = 4
        Me.LblTrial.Text = "version 2.5"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.Location = New System.Drawing.Point(2, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(361, 7)
        Me.Label3.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gainsboro
        Me.Label5.Location = New System.Drawing.Point(2, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(5, 268)
        Me.Label5.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.Location = New System.Drawing.Point(2, 230)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(361, 6)
        Me.Label6.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gainsboro
        Me.Label7.Location = New System.Drawing.Point(357, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(6, 265)
        Me.Label7.TabIndex = 8
        '
        'LblS
        '
        Me.LblS.AutoSize = True
        Me.LblS.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.LblS.Font = New System.Drawing.Font("Arial", 50.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblS.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblS.Location = New System.Drawing.Point(10, 21)
        Me.LblS.Name = "LblS"
        Me.LblS.Size = New System.Drawing.Size(69, 78)
        Me.LblS.TabIndex = 9
        Me.LblS.Text = "S"
        Me.LblS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSecured
        '
        Me.LblSecured.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.LblSecured.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSecured.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblSecured.Location = New System.Drawing.Point(76, 48)
        Me.LblSecured.Name = "LblSecured"
        Me.LblSecured.Size = New System.Drawing.Size(48, 16)
        Me.LblSecured.TabIndex = 10
        Me.LblSecured.Text = "ecured"
        '
        'LblSimple
        '
        Me.LblSimple.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.LblSimple.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSimple.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblSimple.Location = New System.Drawing.Point(64, 32)
        Me.LblSimple.Name = "LblSimple"
        Me.LblSimple.Size = New System.Drawing.Size(45, 16)
        Me.LblSimple.TabIndex = 11
        Me.LblSimple.Text = "imple"
        '
        'LblSmart
        '
        Me.LblSmart.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.LblSmart.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSmart.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblSmart.Location = New System.Drawing.Point(64, 64)
        Me.LblSmart.Name = "LblSmart"
        Me.LblSmart.Size = New System.Drawing.Size(40, 16)
        Me.LblSmart.TabIndex = 12
        Me.LblSmart.Text = "mart"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label2.Location = New System.Drawing.Point(64, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "* 2000 - 2003 , Sample Vendor, Inc."
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label8.Location = New System.Drawing.Point(50, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 16)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Web Page : "
        '
        'Linkprireto
        '
        Me.Linkprireto.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Linkprireto.AutoSize = True
        Me.Linkprireto.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Linkprireto.Cursor = System.Windows.Forms.Cursors.NoMoveHoriz
        Me.Linkprireto.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Linkprireto.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Linkprireto.LinkColor = System.Drawing.Color.Yellow
        Me.Linkprireto.Location = New System.Drawing.Point(125, 136)
        Me.Linkprireto.Name = "Linkprireto"
        Me.Linkprireto.Size = New System.Drawing.Size(229, 14)
        Me.Linkprireto.TabIndex = 16
        Me.Linkprireto.TabStop = True
        Me.Linkprireto.Text = "https://www.softwarevendor.example/products/ftp/"
        Me.Linkprireto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label9.Location = New System.Drawing.Point(50, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 16)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Support    : "
        '
        'Linkmahesh
        '
        Me.Linkmahesh.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Linkmahesh.AutoSize = True
        Me.Linkmahesh.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Linkmahesh.Cursor = System.Windows.Forms.Cursors.NoMoveHoriz
        Me.Linkmahesh.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Linkmahesh.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Linkmahesh.LinkColor = System.Drawing.Color.Yellow
        Me.Linkmahesh.Location = New System.Drawing.Point(125, 168)
        Me.Linkmahesh.Name = "Linkmahesh"
        Me.Linkmahesh.Size = New System.Drawing.Size(174, 14)
        Me.Linkmahesh.TabIndex = 18
        Me.Linkmahesh.TabStop = True
        Me.Linkmahesh.Text = "eazyftp-support@softwarevendor.example"
        Me.Linkmahesh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(10, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(344, 215)
        Me.Label10.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Gainsboro
        Me.Label11.Location = New System.Drawing.Point(2, 268)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(361, 6)
        Me.Label11.TabIndex = 20
        '
        'AboutUs
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(366, 277)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label11, Me.Linkmahesh, Me.Linkprireto, Me.Label9, Me.Label8, Me.Label2, Me.LblSmart, Me.LblSimple, Me.LblSecured, Me.LblS, Me.Label7, Me.Label5, Me.Label3, Me.LblTrial, Me.LblClose, Me.LblLinkCRM, Me.LblFtp, Me.Label1, Me.Label6, Me.Label10})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "AboutUs"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

End Class
