Partial Class Keyfrm
    Inherits System.Windows.Forms.Form
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents btnPurchased As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnPurchaseClose As System.Windows.Forms.Button
    Friend WithEvents txtPurchasedKey As System.Windows.Forms.TextBox
    Friend WithEvents PanKey As System.Windows.Forms.Panel
    Friend WithEvents LinkPurchasedKey As System.Windows.Forms.LinkLabel
    Friend WithEvents PanPurchased As System.Windows.Forms.Panel
    Friend WithEvents lblKey As System.Windows.Forms.Label
    Friend WithEvents lblPurchased As System.Windows.Forms.Label
    Friend WithEvents PanDaysLeft As System.Windows.Forms.Panel
    Friend WithEvents LnkLblSite As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDaysLeft As System.Windows.Forms.Label
    Friend WithEvents btnMsgOk As System.Windows.Forms.Button
    Friend WithEvents btnKeyOK As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnMsgPurchase As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents lbltrial As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PanDaysLeft = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbltrial = New System.Windows.Forms.Label()
        Me.btnMsgOk = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnMsgPurchase = New System.Windows.Forms.Button()
        Me.lblDaysLeft = New System.Windows.Forms.Label()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.PanKey = New System.Windows.Forms.Panel()
        Me.btnKeyOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.LnkLblSite = New System.Windows.Forms.LinkLabel()
        Me.lblKey = New System.Windows.Forms.Label()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.PanPurchased = New System.Windows.Forms.Panel()
        Me.btnPurchased = New System.Windows.Forms.Button()
        Me.btnPurchaseClose = New System.Windows.Forms.Button()
        Me.lblPurchased = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPurchasedKey = New System.Windows.Forms.TextBox()
        Me.LinkPurchasedKey = New System.Windows.Forms.LinkLabel()
        Me.PanDaysLeft.SuspendLayout()
        Me.PanKey.SuspendLayout()
        Me.PanPurchased.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanDaysLeft
        '
        Me.PanDaysLeft.BackColor = System.Drawing.Color.Gainsboro
        Me.PanDaysLeft.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.lbltrial, Me.btnMsgOk, Me.Label1, Me.btnMsgPurchase, Me.lblDaysLeft})
        Me.PanDaysLeft.Location = New System.Drawing.Point(6, 23)
        Me.PanDaysLeft.Name = "PanDaysLeft"
        Me.PanDaysLeft.Size = New System.Drawing.Size(408, 168)
        Me.PanDaysLeft.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(5, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(399, 25)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Click Purchase to buy EaZy FTP Software  through online."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbltrial
        '
        Me.lbltrial.BackColor = System.Drawing.Color.Gainsboro
        Me.lbltrial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltrial.ForeColor = System.Drawing.Color.Black
        Me.lbltrial.Location = New System.Drawing.Point(5, 38)
        Me.lbltrial.Name = "lbltrial"
        Me.lbltrial.Size = New System.Drawing.Size(399, 46)
        Me.lbltrial.TabIndex = 33
        Me.lbltrial.Text = "You have been using free trial version copy of EaZy FTP. Please consider purchasi" & _
        "ng EaZy FTP you will no longer see this message."
        Me.lbltrial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMsgOk
        '
        Me.btnMsgOk.BackColor = System.Drawing.Color.SlateGray
        Me.btnMsgOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMsgOk.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMsgOk.ForeColor = System.Drawing.Color.White
        Me.btnMsgOk.Location = New System.Drawing.Point(208, 133)
        Me.btnMsgOk.Name = "btnMsgOk"
        Me.btnMsgOk.Size = New System.Drawing.Size(99, 21)
        Me.btnMsgOk.TabIndex = 32
        Me.btnMsgOk.Text = "&Continue Trial"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(5, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 20)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Trial version"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMsgPurchase
        '
        Me.btnMsgPurchase.BackColor = System.Drawing.Color.SlateGray
        Me.btnMsgPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMsgPurchase.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMsgPurchase.ForeColor = System.Drawing.Color.White
        Me.btnMsgPurchase.Location = New System.Drawing.Point(104, 133)
        Me.btnMsgPurchase.Name = "btnMsgPurchase"
        Me.btnMsgPurchase.Size = New System.Drawing.Size(99, 21)
        Me.btnMsgPurchase.TabIndex = 29
        Me.btnMsgPurchase.Text = "&Purchase"
        '
        'lblDaysLeft
        '
        Me.lblDaysLeft.BackColor = System.Drawing.Color.SteelBlue
        Me.lblDaysLeft.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysLeft.ForeColor = System.Drawing.Color.White
        Me.lblDaysLeft.Location = New System.Drawing.Point(85, 9)
        Me.lblDaysLeft.Name = "lblDaysLeft"
        Me.lblDaysLeft.Size = New System.Drawing.Size(319, 20)
        Me.lblDaysLeft.TabIndex = 5
        Me.lblDaysLeft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTitle
        '
        Me.LblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Location = New System.Drawing.Point(1, 0)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(418, 18)
        Me.LblTitle.TabIndex = 25
        Me.LblTitle.Text = "EaZy FTP  :  Enter Free trial version key ....."
        '
        'PanKey
        '
        Me.PanKey.BackColor = System.Drawing.Color.Gainsboro
        Me.PanKey.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnKeyOK, Me.btnCancel, Me.lblMsg, Me.LnkLblSite, Me.lblKey, Me.txtKey})
        Me.PanKey.Location = New System.Drawing.Point(6, 23)
        Me.PanKey.Name = "PanKey"
        Me.PanKey.Size = New System.Drawing.Size(408, 168)
        Me.PanKey.TabIndex = 3
        '
        'btnKeyOK
        '
        Me.btnKeyOK.BackColor = System.Drawing.Color.SlateGray
        Me.btnKeyOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKeyOK.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKeyOK.ForeColor = System.Drawing.Color.White
        Me.btnKeyOK.Location = New System.Drawing.Point(152, 104)
        Me.btnKeyOK.Name = "btnKeyOK"
        Me.btnKeyOK.Size = New System.Drawing.Size(55, 21)
        Me.btnKeyOK.TabIndex = 27
        Me.btnKeyOK.Text = "&Ok"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.SlateGray
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(209, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(55, 21)
        Me.btnCancel.TabIndex = 28
        Me.btnCancel.Text = "&Close"
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMsg.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.Location = New System.Drawing.Point(8, 8)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(392, 57)
        Me.lblMsg.TabIndex = 6
        '
        'LnkLblSite
        '
        Me.LnkLblSite.BackColor = System.Drawing.Color.Gainsboro
        Me.LnkLblSite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkLblSite.LinkArea = New System.Windows.Forms.LinkArea(4, 7)
        Me.LnkLblSite.Location = New System.Drawing.Point(128, 136)
        Me.LnkLblSite.Name = "LnkLblSite"
        Me.LnkLblSite.Size = New System.Drawing.Size(152, 16)
        Me.LnkLblSite.TabIndex = 5
        Me.LnkLblSite.TabStop = True
        Me.LnkLblSite.Text = "Get EaZyFTP Product Key"
        '
        'lblKey
        '
        Me.lblKey.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKey.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKey.Location = New System.Drawing.Point(8, 80)
        Me.lblKey.Name = "lblKey"
        Me.lblKey.Size = New System.Drawing.Size(88, 16)
        Me.lblKey.TabIndex = 4
        Me.lblKey.Text = "Product Key"
        '
        'txtKey
        '
        Me.txtKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKey.Location = New System.Drawing.Point(96, 76)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(305, 20)
        Me.txtKey.TabIndex = 3
        Me.txtKey.Text = ""
        '
        'PanPurchased
        '
        Me.PanPurchased.BackColor = System.Drawing.Color.Gainsboro
        Me.PanPurchased.Controls.AddRange(New System.Windows.Forms.Control() {Me.LinkPurchasedKey, Me.btnPurchased, Me.btnPurchaseClose, Me.lblPurchased, Me.Label4, Me.txtPurchasedKey})
        Me.PanPurchased.Location = New System.Drawing.Point(6, 23)
        Me.PanPurchased.Name = "PanPurchased"
        Me.PanPurchased.Size = New System.Drawing.Size(408, 168)
        Me.PanPurchased.TabIndex = 26
        '
        'btnPurchased
        '
        Me.btnPurchased.BackColor = System.Drawing.Color.SlateGray
        Me.btnPurchased.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPurchased.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPurchased.ForeColor = System.Drawing.Color.White
        Me.btnPurchased.Location = New System.Drawing.Point(152, 104)
        Me.btnPurchased.Name = "btnPurchased"
        Me.btnPurchased.Size = New System.Drawing.Size(55, 21)
        Me.btnPurchased.TabIndex = 27
        Me.btnPurchased.Text = "&Ok"
        '
        'btnPurchaseClose
        '
        Me.btnPurchaseClose.BackColor = System.Drawing.Color.SlateGray
        Me.btnPurchaseClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPurchaseClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPurchaseClose.ForeColor = System.Drawing.Color.White
        Me.btnPurchaseClose.Location = New System.Drawing.Point(209, 104)
        Me.btnPurchaseClose.Name = "btnPurchaseClose"
        Me.btnPurchaseClose.Size = New System.Drawing.Size(55, 21)
        Me.btnPurchaseClose.TabIndex = 28
        Me.btnPurchaseClose.Text = "&Close"
        '
        'lblPurchased
        '
        Me.lblPurchased.BackColor = System.Drawing.Color.Gainsboro
        Me.lblPurchased.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchased.Location = New System.Drawing.Point(8, 8)
        Me.lblPurchased.Name = "lblPurchased"
        Me.lblPurchased.Size = New System.Drawing.Size(392, 57)
        Me.lblPurchased.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gainsboro
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Registration Key"
        '
        'txtPurchasedKey
        '
        Me.txtPurchasedKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPurchasedKey.Location = New System.Drawing.Point(112, 76)
        Me.txtPurchasedKey.Name = "txtPurchasedKey"
        Me.txtPurchasedKey.Size = New System.Drawing.Size(288, 20)
        Me.txtPurchasedKey.TabIndex = 3
        Me.txtPurchasedKey.Text = ""
        '
        'LinkPurchasedKey
        '
        Me.LinkPurchasedKey.BackColor = System.Drawing.Color.Gainsboro
        Me.LinkPurchasedKey.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkPurchasedKey.LinkArea = New System.Windows.Forms.LinkArea(4, 7)
        Me.LinkPurchasedKey.Location = New System.Drawing.Point(136, 144)
        Me.LinkPurchasedKey.Name = "LinkPurchasedKey"
        Me.LinkPurchasedKey.Size = New System.Drawing.Size(176, 16)
        Me.LinkPurchasedKey.TabIndex = 29
        Me.LinkPurchasedKey.TabStop = True
        Me.LinkPurchasedKey.Text = "Get EaZyFTP Registration Key"
        '
        'Keyfrm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(419, 196)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblTitle, Me.PanPurchased, Me.PanKey, Me.PanDaysLeft})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Keyfrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PanDaysLeft.ResumeLayout(False)
        Me.PanKey.ResumeLayout(False)
        Me.PanPurchased.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
