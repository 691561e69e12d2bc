Option Strict Off
Option Explicit On
Imports System.IO

''' <summary>
''' Gives each item of the local list the icon associated with its file. All folders share
''' image 0; files share one image for each extension. The icons go into new small and large
''' image lists that become the list's own.
''' </summary>
Public Class FileIcons

    Public Sub GetFileIcons(ByVal List As ListView)
        Dim small As New ImageList
        Dim large As New ImageList
        Dim keys As New ArrayList
        small.ColorDepth = ColorDepth.Depth32Bit
        large.ColorDepth = ColorDepth.Depth32Bit
        large.ImageSize = New Size(32, 32)
        keys.Add("<folder>")
        AddIcon(small, large, FolderIcon(List.Items))
        For Each item As ListViewItem In List.Items
            Dim path As String = CStr(item.Tag)
            Dim key As String = "<folder>"
            If Not Directory.Exists(path) Then key = IO.Path.GetExtension(path).ToLower()
            If Not keys.Contains(key) Then
                keys.Add(key)
                AddIcon(small, large, IconOf(path))
            End If
            item.ImageIndex = keys.IndexOf(key)
        Next
        List.SmallImageList = small
        List.LargeImageList = large
    End Sub

    ''' <summary>The folder icon: the one associated with the first folder listed.</summary>
    Private Function FolderIcon(ByVal Items As ListView.ListViewItemCollection) As Icon
        For Each item As ListViewItem In Items
            If Directory.Exists(CStr(item.Tag)) Then Return IconOf(CStr(item.Tag))
        Next
        Return SystemIcons.WinLogo
    End Function

    Private Function IconOf(ByVal Path As String) As Icon
        Try
            IconOf = Icon.ExtractAssociatedIcon(Path)
        Catch
            Err.Clear()
        End Try
        If IconOf Is Nothing Then IconOf = SystemIcons.WinLogo
    End Function

    Private Sub AddIcon(ByVal Small As ImageList, ByVal Large As ImageList, ByVal FileIcon As Icon)
        Small.Images.Add(FileIcon.ToBitmap())
        Large.Images.Add(FileIcon.ToBitmap())
    End Sub

End Class
