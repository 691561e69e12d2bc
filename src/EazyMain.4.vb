#Region " Imports "

Imports System.Security.Cryptography
Imports System.threading
Imports System.Convert
Imports System.Web
Imports System.ComponentModel
Imports System.Net.Sockets
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports BrowseForFolder


#End Region

Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region


End Class
