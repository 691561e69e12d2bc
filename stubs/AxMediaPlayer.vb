' Stand-in for the Windows Media Player ActiveX control AxMediaPlayer.AxMediaPlayer (a device
' and renderer this machine cannot have). Play hands the file to System.Media.SoundPlayer.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace AxMediaPlayer
    Public Class AxMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property ContainingControl As ContainerControl
        Public Property FileName As String = ""

        Public Sub Play()
            Try
                Dim player As New System.Media.SoundPlayer(FileName)
                player.Play()
            Catch
                ' No sound device or no playable file: stay silent.
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
