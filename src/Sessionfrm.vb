' Declares part of a Windows Forms form class: the WithEvents fields for its buttons, text boxes,
' check boxes, combo box, tree view, dialog and help provider, plus five string fields and two
' position fields. Option Strict Off allows late binding and implicit narrowing conversions
' throughout this class.
Option Strict Off
Option Explicit On 
Imports BrowseForFolder
Partial Public Class Sessionfrm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' In Visual Basic, the one As String clause gives all five names the String type.
	''' </summary>
	Dim clr, fnt, csfnt, qtfnt, logfnt As String

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Because these fields use WithEvents, any Handles clause in this class that names one of them
    ''' is attached to whatever control the field holds, and assigning a new control to the field
    ''' moves those handlers to it.
    ''' </summary>
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents txtLocal As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnConnect As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtSndTrans As System.Windows.Forms.TextBox
    Friend WithEvents OpnSessionDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnConDialog As System.Windows.Forms.Button
    Friend WithEvents btnDisConDialog As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btntransDialog As System.Windows.Forms.Button
    Friend WithEvents ChkTransfer As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDisconnect As System.Windows.Forms.CheckBox
    Friend WithEvents ChkConnect As System.Windows.Forms.CheckBox
    Friend WithEvents chkIcons As System.Windows.Forms.CheckBox
    Friend WithEvents chkclntLastTime As System.Windows.Forms.CheckBox
    Friend WithEvents cmbList As System.Windows.Forms.ComboBox
    Friend WithEvents grpSound As System.Windows.Forms.GroupBox
    Friend WithEvents hlpSettings As System.Windows.Forms.HelpProvider
    Friend WithEvents TxtSndConnect As System.Windows.Forms.TextBox

    Friend WithEvents SessionTV As System.Windows.Forms.TreeView
    Friend WithEvents LblDescription As System.Windows.Forms.Label

#End Region

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Long is 64-bit here, so Integer screen coordinates widen into these fields without
    ''' conversion.
    ''' </summary>
    Private Xpos As Long
    Private Ypos As Long

End Class
