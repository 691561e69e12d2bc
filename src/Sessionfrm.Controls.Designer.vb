Imports System.ComponentModel
Partial Class Sessionfrm
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    Friend WithEvents btnlogfont As System.Windows.Forms.Button
    Friend WithEvents btnQTfont As System.Windows.Forms.Button
    Friend WithEvents btnCSfont As System.Windows.Forms.Button
    Friend WithEvents grpTitlecolor As System.Windows.Forms.GroupBox
    Friend WithEvents btnTitlecolor As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CmbBackclr As System.Windows.Forms.ComboBox
    Friend WithEvents UserInterface As System.Windows.Forms.Label
    Friend WithEvents CmdFore As System.Windows.Forms.Button
    Friend WithEvents CmbBClr As System.Windows.Forms.ComboBox
    Friend WithEvents LblPrvclr As System.Windows.Forms.Label
    Friend WithEvents User As System.Windows.Forms.Label
    Friend WithEvents grpFirewallType As System.Windows.Forms.GroupBox
    Friend WithEvents txtcmdsAdd As System.Windows.Forms.TextBox
    Friend WithEvents lblEnterCommand As System.Windows.Forms.Label
    Friend WithEvents grpList As System.Windows.Forms.GroupBox
    Friend WithEvents chksvrLastAccess As System.Windows.Forms.CheckBox
    Friend WithEvents chksvrFileSize As System.Windows.Forms.CheckBox
    Friend WithEvents chksvrFileName As System.Windows.Forms.CheckBox
    Friend WithEvents btnListSave As System.Windows.Forms.Button
    Friend WithEvents chksvrFileGroup As System.Windows.Forms.CheckBox
    Friend WithEvents chksvrowner As System.Windows.Forms.CheckBox
    Friend WithEvents chksvrAttributes As System.Windows.Forms.CheckBox
    Friend WithEvents chkclntLastAccess As System.Windows.Forms.CheckBox
    Friend WithEvents ChkclntFileSize As System.Windows.Forms.CheckBox
    Friend WithEvents ChkClntFileName As System.Windows.Forms.CheckBox
    Friend WithEvents CmbClient As System.Windows.Forms.ComboBox
    Friend WithEvents Client As System.Windows.Forms.Label
    Friend WithEvents UDKeepAlive As System.Windows.Forms.NumericUpDown
    Friend WithEvents UDTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents grpDblClick As System.Windows.Forms.GroupBox
    Friend WithEvents rdTransfer As System.Windows.Forms.RadioButton
    Friend WithEvents rdExecute As System.Windows.Forms.RadioButton
    Friend WithEvents rdView As System.Windows.Forms.RadioButton
    Friend WithEvents rdAuto As System.Windows.Forms.RadioButton
    Friend WithEvents rdBinary As System.Windows.Forms.RadioButton
    Friend WithEvents rdAscii As System.Windows.Forms.RadioButton
    Friend WithEvents grpLogColor As System.Windows.Forms.GroupBox
    Friend WithEvents lblStatusColor As System.Windows.Forms.Label
    Friend WithEvents lblErrorColor As System.Windows.Forms.Label
    Friend WithEvents lblFromColor As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblToColor As System.Windows.Forms.Label
    Friend WithEvents lblSessioncolor As System.Windows.Forms.Label
    Friend WithEvents btnToColor As System.Windows.Forms.Button
    Friend WithEvents btnFromColor As System.Windows.Forms.Button
    Friend WithEvents btnErrorColor As System.Windows.Forms.Button
    Friend WithEvents btnStatusColor As System.Windows.Forms.Button
    Friend WithEvents btnSessionColor As System.Windows.Forms.Button
    Friend WithEvents btnLogcolorDefault As System.Windows.Forms.Button
    Friend WithEvents btnLogBackColor As System.Windows.Forms.Button
    Friend WithEvents lblLogBacKColor As System.Windows.Forms.Label
    Friend WithEvents lblone As System.Windows.Forms.Label
    Friend WithEvents lblthree As System.Windows.Forms.Label
    Friend WithEvents lbltwo As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblfour As System.Windows.Forms.Label
    Friend WithEvents LblFive As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblOptionTitle As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkSystray As System.Windows.Forms.CheckBox

#End Region

End Class
