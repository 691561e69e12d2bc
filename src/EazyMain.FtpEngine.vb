' Contributes one field to the EazyMain form: a ClsFtp reference whose events the form can handle.
#Region " Imports "

Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

#End Region

Partial Public Class EazyMain : Inherits Form

#Region " Eazy Ftp Windows Form Designer generated code "

#Region " Buttons Codes "

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to this object's events, and assigning a
    ''' new instance moves those bindings to it.
    ''' </summary>
    Private WithEvents objftp As ClsFtp


#End Region

#End Region

End Class
