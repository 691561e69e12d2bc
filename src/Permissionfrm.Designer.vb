<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Permissionfrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.BtnClose = New System.Windows.Forms.Button
        Me.LblTitle = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ChkORead = New System.Windows.Forms.CheckBox
        Me.ChkOWrite = New System.Windows.Forms.CheckBox
        Me.ChkOExecute = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ChkPExecute = New System.Windows.Forms.CheckBox
        Me.ChkGWrite = New System.Windows.Forms.CheckBox
        Me.ChkGRead = New System.Windows.Forms.CheckBox
        Me.ChkGExecute = New System.Windows.Forms.CheckBox
        Me.ChkPWrite = New System.Windows.Forms.CheckBox
        Me.ChkPRead = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ChkReadall = New System.Windows.Forms.CheckBox
        Me.ChkWriteAll = New System.Windows.Forms.CheckBox
        Me.ChkExecuteAll = New System.Windows.Forms.CheckBox
        Me.BtnOk = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.SystemColors.Desktop
        Me.BtnClose.Location = New System.Drawing.Point(328, 1)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(13, 14)
        Me.BtnClose.TabIndex = 3
        Me.BtnClose.Text = "X"
        '
        'LblTitle
        '
        Me.LblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.LblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(342, 18)
        Me.LblTitle.TabIndex = 2
        Me.LblTitle.Text = "File Permission*                                     EaZy FTP *"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.Location = New System.Drawing.Point(5, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(332, 244)
        Me.Label6.TabIndex = 22
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SlateGray
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(24, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 18)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Owner Permissions"
        '
        'ChkORead
        '
        Me.ChkORead.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkORead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkORead.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkORead.ForeColor = System.Drawing.Color.Black
        Me.ChkORead.Location = New System.Drawing.Point(24, 64)
        Me.ChkORead.Name = "ChkORead"
        Me.ChkORead.Size = New System.Drawing.Size(84, 16)
        Me.ChkORead.TabIndex = 24
        Me.ChkORead.Text = "Read"
        '
        'ChkOWrite
        '
        Me.ChkOWrite.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkOWrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkOWrite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkOWrite.ForeColor = System.Drawing.Color.Black
        Me.ChkOWrite.Location = New System.Drawing.Point(114, 64)
        Me.ChkOWrite.Name = "ChkOWrite"
        Me.ChkOWrite.Size = New System.Drawing.Size(84, 16)
        Me.ChkOWrite.TabIndex = 25
        Me.ChkOWrite.Text = "Write"
        '
        'ChkOExecute
        '
        Me.ChkOExecute.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkOExecute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkOExecute.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkOExecute.ForeColor = System.Drawing.Color.Black
        Me.ChkOExecute.Location = New System.Drawing.Point(207, 64)
        Me.ChkOExecute.Name = "ChkOExecute"
        Me.ChkOExecute.Size = New System.Drawing.Size(84, 16)
        Me.ChkOExecute.TabIndex = 26
        Me.ChkOExecute.Text = "Execute"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SlateGray
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(24, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 18)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = " Group Permissions"
        '
        'ChkPExecute
        '
        Me.ChkPExecute.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkPExecute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkPExecute.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPExecute.ForeColor = System.Drawing.Color.Black
        Me.ChkPExecute.Location = New System.Drawing.Point(207, 178)
        Me.ChkPExecute.Name = "ChkPExecute"
        Me.ChkPExecute.Size = New System.Drawing.Size(84, 16)
        Me.ChkPExecute.TabIndex = 30
        Me.ChkPExecute.Text = "Execute"
        '
        'ChkGWrite
        '
        Me.ChkGWrite.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkGWrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkGWrite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkGWrite.ForeColor = System.Drawing.Color.Black
        Me.ChkGWrite.Location = New System.Drawing.Point(114, 120)
        Me.ChkGWrite.Name = "ChkGWrite"
        Me.ChkGWrite.Size = New System.Drawing.Size(84, 16)
        Me.ChkGWrite.TabIndex = 29
        Me.ChkGWrite.Text = "Write"
        '
        'ChkGRead
        '
        Me.ChkGRead.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkGRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkGRead.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkGRead.ForeColor = System.Drawing.Color.Black
        Me.ChkGRead.Location = New System.Drawing.Point(24, 120)
        Me.ChkGRead.Name = "ChkGRead"
        Me.ChkGRead.Size = New System.Drawing.Size(84, 16)
        Me.ChkGRead.TabIndex = 28
        Me.ChkGRead.Text = "Read"
        '
        'ChkGExecute
        '
        Me.ChkGExecute.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkGExecute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkGExecute.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkGExecute.ForeColor = System.Drawing.Color.Black
        Me.ChkGExecute.Location = New System.Drawing.Point(207, 120)
        Me.ChkGExecute.Name = "ChkGExecute"
        Me.ChkGExecute.Size = New System.Drawing.Size(84, 16)
        Me.ChkGExecute.TabIndex = 34
        Me.ChkGExecute.Text = "Execute"
        '
        'ChkPWrite
        '
        Me.ChkPWrite.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkPWrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkPWrite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPWrite.ForeColor = System.Drawing.Color.Black
        Me.ChkPWrite.Location = New System.Drawing.Point(114, 178)
        Me.ChkPWrite.Name = "ChkPWrite"
        Me.ChkPWrite.Size = New System.Drawing.Size(84, 16)
        Me.ChkPWrite.TabIndex = 33
        Me.ChkPWrite.Text = "Write"
        '
        'ChkPRead
        '
        Me.ChkPRead.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkPRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkPRead.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPRead.ForeColor = System.Drawing.Color.Black
        Me.ChkPRead.Location = New System.Drawing.Point(24, 178)
        Me.ChkPRead.Name = "ChkPRead"
        Me.ChkPRead.Size = New System.Drawing.Size(84, 16)
        Me.ChkPRead.TabIndex = 32
        Me.ChkPRead.Text = "Read"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SlateGray
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(24, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 18)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = " Public Permissions"
        '
        'ChkReadall
        '
        Me.ChkReadall.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkReadall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkReadall.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReadall.ForeColor = System.Drawing.Color.Black
        Me.ChkReadall.Location = New System.Drawing.Point(24, 214)
        Me.ChkReadall.Name = "ChkReadall"
        Me.ChkReadall.Size = New System.Drawing.Size(84, 16)
        Me.ChkReadall.TabIndex = 35
        Me.ChkReadall.Text = "Read All"
        '
        'ChkWriteAll
        '
        Me.ChkWriteAll.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkWriteAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkWriteAll.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkWriteAll.ForeColor = System.Drawing.Color.Black
        Me.ChkWriteAll.Location = New System.Drawing.Point(114, 214)
        Me.ChkWriteAll.Name = "ChkWriteAll"
        Me.ChkWriteAll.Size = New System.Drawing.Size(84, 16)
        Me.ChkWriteAll.TabIndex = 36
        Me.ChkWriteAll.Text = "Write All"
        '
        'ChkExecuteAll
        '
        Me.ChkExecuteAll.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkExecuteAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkExecuteAll.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkExecuteAll.ForeColor = System.Drawing.Color.Black
        Me.ChkExecuteAll.Location = New System.Drawing.Point(207, 214)
        Me.ChkExecuteAll.Name = "ChkExecuteAll"
        Me.ChkExecuteAll.Size = New System.Drawing.Size(84, 16)
        Me.ChkExecuteAll.TabIndex = 37
        Me.ChkExecuteAll.Text = "Execute All"
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.SlateGray
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.ForeColor = System.Drawing.Color.White
        Me.BtnOk.Location = New System.Drawing.Point(94, 240)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(51, 18)
        Me.BtnOk.TabIndex = 39
        Me.BtnOk.Text = "&Ok"
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.SlateGray
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Location = New System.Drawing.Point(148, 240)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(51, 18)
        Me.BtnExit.TabIndex = 38
        Me.BtnExit.Text = "&Close"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 2)
        Me.Label5.TabIndex = 41
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(24, 169)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 2)
        Me.Label7.TabIndex = 42
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Location = New System.Drawing.Point(24, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 2)
        Me.Label4.TabIndex = 40
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(314, 3)
        Me.Label8.TabIndex = 43
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SlateGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(152, 240)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(51, 18)
        Me.Button1.TabIndex = 38
        Me.Button1.Text = "&Close"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.SlateGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(96, 240)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(51, 18)
        Me.Button2.TabIndex = 39
        Me.Button2.Text = "&Ok"
        '
        'Permissionfrm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(342, 270)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label8, Me.Label7, Me.Label5, Me.Label4, Me.BtnOk, Me.BtnExit, Me.ChkExecuteAll, Me.ChkWriteAll, Me.ChkReadall, Me.ChkGExecute, Me.ChkPWrite, Me.ChkPRead, Me.Label3, Me.ChkPExecute, Me.ChkGWrite, Me.ChkGRead, Me.Label2, Me.ChkOExecute, Me.ChkOWrite, Me.ChkORead, Me.Label1, Me.BtnClose, Me.LblTitle, Me.Label6, Me.Button1, Me.Button2})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Permissionfrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChkORead As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOWrite As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOExecute As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPExecute As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ChkGWrite As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGRead As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGExecute As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ChkPWrite As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPRead As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReadall As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChkWriteAll As System.Windows.Forms.CheckBox
    Friend WithEvents ChkExecuteAll As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
