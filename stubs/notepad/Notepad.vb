' Stand-in for Windows Notepad, which the program starts to view a text file: a plain window
' that shows the file named on the command line and ends when it is closed.
Imports System.Windows.Forms

Public Module Notepad
    Public Sub Main(ByVal args() As String)
        Dim view As New Form
        Dim text As New TextBox
        text.Multiline = True
        text.ScrollBars = ScrollBars.Both
        text.Dock = DockStyle.Fill
        text.Text = System.IO.File.ReadAllText(args(0))
        view.Text = System.IO.Path.GetFileName(args(0)) & " - Notepad"
        view.Size = New System.Drawing.Size(640, 480)
        view.Controls.Add(text)
        Application.Run(view)
    End Sub
End Module
