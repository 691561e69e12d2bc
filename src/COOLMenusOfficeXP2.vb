Option Strict Off
Option Explicit On
Imports System.ComponentModel

''' <summary>
''' Paints the owner-drawn menus in the Office XP look: an image column on the left, the text
''' with its &amp; mnemonic, the shortcut on the right, a check mark for checked items, separators,
''' and a flat highlight for the selected item. Items on the menu bar have no image column.
''' </summary>
Module COOLMenusOfficeXP2

    ''' <summary>
    ''' Width of the left band that holds the 16-pixel glyph; measuring and painting both use it, so
    ''' changing it widens every drop-down item and moves its text by the same amount.
    ''' </summary>
    Private Const ImageColumn As Integer = 24
    Private ReadOnly BandColor As Color = Color.FromArgb(219, 216, 209)
    Private ReadOnly SelectColor As Color = Color.FromArgb(182, 189, 210)
    Private ReadOnly SelectBorder As Color = Color.FromArgb(10, 36, 106)

    ''' <summary>
    ''' Must agree with DrawItem: a "-" item is a 5-pixel separator, a menu-bar item gets its text
    ''' width plus 4 at the system menu height, and a drop-down item reserves the band, the text, a
    ''' gap and the shortcut.
    ''' </summary>
    Public Sub MeasureItem(ByVal e As MeasureItemEventArgs, ByVal item As System.Windows.Forms.MenuItem)
        Dim font As Font = SystemInformation.MenuFont
        Dim format As New StringFormat
        ' With the hotkey prefix shown, an "&" is measured as an underline and not as a character,
        ' the same way DrawItem paints it.
        format.HotkeyPrefix = Drawing.Text.HotkeyPrefix.Show
        If item.Text = "-" Then
            e.ItemHeight = 5
            e.ItemWidth = ImageColumn
            Return
        End If
        Dim textSize As SizeF = e.Graphics.MeasureString(item.Text, font, New PointF(0, 0), format)
        If IsTopLevel(item) Then
            e.ItemWidth = CInt(textSize.Width) + 4
            e.ItemHeight = SystemInformation.MenuHeight
        Else
            Dim keys As String = ShortcutText(item)
            ' For example, text 60 wide and a shortcut 40 wide give 24 + 8 + 60 + 32 + 40 = 164
            ' pixels.
            e.ItemWidth = ImageColumn + 8 + CInt(textSize.Width) + 32 + CInt(e.Graphics.MeasureString(keys, font).Width)
            ' At least 22 pixels tall, which leaves 3 pixels above and below the 16-pixel glyph.
            e.ItemHeight = Math.Max(22, font.Height + 8)
        End If
    End Sub

    Public Sub DrawItem(ByVal e As DrawItemEventArgs, ByVal item As System.Windows.Forms.MenuItem, ByVal image As System.Drawing.Image)
        Dim g As Graphics = e.Graphics
        Dim bounds As Rectangle = e.Bounds
        ' HotLight counts as selected, so menu-bar items highlight under the mouse as well as when
        ' opened.
        Dim selected As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected OrElse (e.State And DrawItemState.HotLight) = DrawItemState.HotLight
        ' The text is grey if either the item itself or the drawing state marks it disabled or
        ' grayed.
        Dim enabled As Boolean = item.Enabled AndAlso (e.State And DrawItemState.Disabled) = 0 AndAlso (e.State And DrawItemState.Grayed) = 0
        Dim font As Font = SystemInformation.MenuFont
        Dim format As New StringFormat
        format.HotkeyPrefix = Drawing.Text.HotkeyPrefix.Show
        format.LineAlignment = StringAlignment.Center
        Dim textColor As Color = SystemColors.GrayText
        If enabled Then textColor = SystemColors.MenuText

        If IsTopLevel(item) Then
            If selected Then
                g.FillRectangle(New SolidBrush(SelectColor), bounds)
                g.DrawRectangle(New Pen(SelectBorder), bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
            Else
                g.FillRectangle(New SolidBrush(SystemColors.Control), bounds)
            End If
            format.Alignment = StringAlignment.Center
            g.DrawString(item.Text, font, New SolidBrush(textColor), RectangleF.op_Implicit(bounds), format)
            Return
        End If

        ' The white background goes first and the band over it; the separator, highlight and glyph
        ' then draw on top.
        g.FillRectangle(Brushes.White, bounds)
        g.FillRectangle(New SolidBrush(BandColor), bounds.X, bounds.Y, ImageColumn, bounds.Height)
        If item.Text = "-" Then
            ' The line starts 4 pixels past the band at the vertical middle; with height 5 that is
            ' bounds.Y + 2.
            g.DrawLine(New Pen(BandColor), bounds.X + ImageColumn + 4, bounds.Y + bounds.Height \ 2, bounds.Right, bounds.Y + bounds.Height \ 2)
            Return
        End If
        ' A disabled item gets no highlight, even when selected.
        If selected AndAlso enabled Then
            ' Width - 3 and Height - 1 keep the border's right and bottom edges inside bounds.
            g.FillRectangle(New SolidBrush(SelectColor), bounds.X + 1, bounds.Y, bounds.Width - 3, bounds.Height - 1)
            g.DrawRectangle(New Pen(SelectBorder), bounds.X + 1, bounds.Y, bounds.Width - 3, bounds.Height - 1)
        End If

        ' The glyph is centred vertically; with height 22 its top is bounds.Y + 3.
        Dim glyph As New Rectangle(bounds.X + 3, bounds.Y + (bounds.Height - 16) \ 2, 16, 16)
        If item.Checked Then
            g.FillRectangle(New SolidBrush(SelectColor), glyph)
            g.DrawRectangle(New Pen(SelectBorder), glyph)
        End If
        If Not image Is Nothing Then
            If enabled Then
                g.DrawImage(image, glyph)
            Else
                ControlPaint.DrawImageDisabled(g, image, glyph.X, glyph.Y, Color.Transparent)
            End If
        ElseIf item.Checked Then
            ControlPaint.DrawMenuGlyph(g, glyph, MenuGlyph.Checkmark, textColor, Color.Transparent)
        End If

        ' The text runs from 8 pixels past the band to 8 pixels before the right edge.
        Dim textArea As New RectangleF(bounds.X + ImageColumn + 8, bounds.Y, bounds.Width - ImageColumn - 16, bounds.Height)
        g.DrawString(item.Text, font, New SolidBrush(textColor), textArea, format)
        ' Drawing again in the same area with far alignment puts the shortcut flush right on the
        ' text's line.
        format.Alignment = StringAlignment.Far
        g.DrawString(ShortcutText(item), font, New SolidBrush(textColor), textArea, format)
    End Sub

    Private Function IsTopLevel(ByVal item As System.Windows.Forms.MenuItem) As Boolean
        ' Only items whose parent is a MainMenu count as menu-bar items; all other items are drawn
        ' with the band.
        Return TypeOf item.Parent Is MainMenu
    End Function

    Private Function ShortcutText(ByVal item As System.Windows.Forms.MenuItem) As String
        If item.Shortcut = Shortcut.None Or Not item.ShowShortcut Then Return ""
        ' Shortcut values are Keys combinations, so the Keys converter gives text such as
        ' "Ctrl+S".
        Return TypeDescriptor.GetConverter(GetType(Keys)).ConvertToString(CType(item.Shortcut, Keys))
    End Function

End Module
