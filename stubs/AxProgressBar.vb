' Stand-in for the ActiveX progress bar AxMSComctlLib.AxProgressBar, which needs COM.
' A working replacement on System.Windows.Forms.ProgressBar.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace AxMSComctlLib
    Public Class AxProgressBar
        Inherits ProgressBar
        Implements ISupportInitialize

        ''' <summary>
        ''' Only stored; the ActiveX wrapper restores saved settings from it.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public Property ContainingControl As ContainerControl

        Public Property Max As Integer
            Get
                Return Maximum
            End Get
            Set(ByVal value As Integer)
                Maximum = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
