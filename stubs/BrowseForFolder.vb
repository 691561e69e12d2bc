' Stand-in for the BrowseForFolder folder-picker library, which this machine cannot have.
' It hands the real work on to System.Windows.Forms.FolderBrowserDialog.
Imports System.Windows.Forms

Namespace BrowseForFolder
    Public Class BrowseForFolder
        Public Enum Locations
            Desktop = Environment.SpecialFolder.Desktop
            MyComputer = Environment.SpecialFolder.MyComputer
        End Enum

        Public Enum Styles
            ShowTextBox
            StatusText
            ShowCreateButton
        End Enum

        Public Property Description As String = ""
        Public Property StartPath As Locations = Locations.Desktop
        Public Property Style As Styles = Styles.ShowTextBox
        Public Property Path As String = ""

        Public Function ShowDialog() As DialogResult
            Using dlg As New FolderBrowserDialog
                dlg.Description = Description
                dlg.RootFolder = CType(StartPath, Environment.SpecialFolder)
                dlg.ShowNewFolderButton = (Style = Styles.ShowCreateButton)
                ShowDialog = dlg.ShowDialog()
                If ShowDialog = DialogResult.OK Then Path = dlg.SelectedPath
            End Using
        End Function
    End Class
End Namespace
