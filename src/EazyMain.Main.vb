' Provides the program's entry point, which opens the main form as the application's window.
Option Strict Off
Option Explicit On 
Imports System.data
Imports System.Data.OleDb
Imports System.threading
Imports System.text
Imports Microsoft.Win32

Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    Shared Sub Main()
        ' Runs the message loop on this thread and blocks until the form closes, then Main
        ' returns.
        Application.Run(New EazyMain)
    End Sub
#End Region

End Class
