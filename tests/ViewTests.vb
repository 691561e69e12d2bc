Imports System.Drawing
Imports System.Reflection

''' <summary>Forms with their resources, the owner-drawn menus and the associated file icons.</summary>
Public Class ViewTests

    <Fact>
    Public Sub EveryFormOpensWithItsResources()
        Dim main As EazyMain = StartMain()
        FilePermission = "-rw-r--r--"
        ' SubImg must hold exactly 26 images. The other two lists only need at least their minimum
        ' counts.
        Assert.Equal(26, main.SubImg.Images.Count)
        Assert.True(main.CSImg.Images.Count >= 10)
        Assert.True(main.TopImage.Images.Count >= 14)
        For Each dialog As Form In New Form() {New Sessionfrm, New AboutBox, New Splashfrm, New Wizardfrm, New ChangeDirfrm, New Connectfrm, New QuickConnectfrm, New Statusfrm, New Findfrm, New Groupfrm, New Schedule, New Keyfrm, New AboutUs, New Permissionfrm, New MakeDirfrm, New Filterfrm}
            Opened.Add(dialog)
            ' DoEvents lets the form's Load and first paint run before the Visible check.
            ' dialog.Name in the message names the form that failed.
            dialog.Show()
            Application.DoEvents()
            Assert.True(dialog.Visible, dialog.Name)
            dialog.Close()
        Next
        ' Draws the whole main window into a bitmap so that its paint code runs once.
        Using picture As New Bitmap(main.Width, main.Height)
            main.DrawToBitmap(picture, New Rectangle(0, 0, main.Width, main.Height))
        End Using
    End Sub

    ''' <summary>
    ''' Walks the main menu and six context menus depth first, collecting every item that has
    ''' OwnerDraw set, at any level.
    ''' </summary>
    Private Shared Function AllOwnerDrawn(ByVal main As EazyMain) As List(Of MenuItem)
        Dim items As New List(Of MenuItem)
        Dim walk As Action(Of Menu.MenuItemCollection) = Nothing
        walk = Sub(collection)
                   For Each item As MenuItem In collection
                       If item.OwnerDraw Then items.Add(item)
                       walk(item.MenuItems)
                   Next
               End Sub
        walk(main.Menu.MenuItems)
        For Each menu As ContextMenu In New ContextMenu() {main.ClientMenu, main.ServerMenu, main.LogMenu, main.QueueMenu, main.IconMenu, main.CmnuMode}
            walk(menu.MenuItems)
        Next
        Return items
    End Function

    ''' <summary>
    ''' Calls the protected OnDrawItem on a 160 by 22 bitmap, with the item's own Index and the
    ''' given state. The tests then compare pixels of these bitmaps.
    ''' </summary>
    Private Shared Function Draw(ByVal item As MenuItem, ByVal state As DrawItemState) As Bitmap
        Dim picture As New Bitmap(160, 22)
        Using g As Graphics = Graphics.FromImage(picture)
            GetType(MenuItem).GetMethod("OnDrawItem", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(item, New Object() {New DrawItemEventArgs(g, SystemInformation.MenuFont, New Rectangle(0, 0, 160, 22), item.Index, state)})
        End Using
        Return picture
    End Function

    ''' <summary>
    ''' Compares the two bitmaps pixel by pixel within the area only and returns True at the first
    ''' difference. The area must fit inside both bitmaps.
    ''' </summary>
    Private Shared Function Differs(ByVal a As Bitmap, ByVal b As Bitmap, ByVal area As Rectangle) As Boolean
        For x As Integer = area.Left To area.Right - 1
            For y As Integer = area.Top To area.Bottom - 1
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Public Sub EveryOwnerDrawnMenuItemIsMeasured()
        Dim main As EazyMain = StartMain()
        Dim items As List(Of MenuItem) = AllOwnerDrawn(main)
        Assert.True(items.Count > 100)
        Assert.Contains(main.mnuESepThree, items)
        Using picture As New Bitmap(10, 10), g As Graphics = Graphics.FromImage(picture)
            For Each item As MenuItem In items
                ' The event starts with height 0, so OnMeasureItem itself must set a positive
                ' width and height for every item.
                Dim e As New MeasureItemEventArgs(g, item.Index, 0)
                GetType(MenuItem).GetMethod("OnMeasureItem", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(item, New Object() {e})
                Assert.True(e.ItemWidth > 0 And e.ItemHeight > 0, item.Text)
            Next
        End Using
        ' Each shortcut of the main menu reaches one command.
        Dim shortcuts As New List(Of Shortcut)
        ' Only the main menu is walked here, and MenuItem is itself a Menu, so the same lambda
        ' descends into it.
        Dim walk As Action(Of Menu) = Sub(menu)
                                          For Each item As MenuItem In menu.MenuItems
                                              If item.Shortcut <> Shortcut.None Then shortcuts.Add(item.Shortcut)
                                              walk(item)
                                          Next
                                      End Sub
        walk(main.Menu)
        ' If any shortcut appeared twice, Distinct would give a smaller count.
        Assert.Equal(shortcuts.Distinct().Count(), shortcuts.Count)
    End Sub

    <Fact>
    Public Sub MenuItemsDrawTextShortcutsChecksSeparatorsAndStates()
        Dim main As EazyMain = StartMain()
        ' These are the areas checked on the 160 by 22 item: the check glyph, the text from x 32,
        ' and the shortcut from x 110.
        Dim glyph As New Rectangle(3, 3, 16, 16)
        Dim text As New Rectangle(32, 0, 60, 22)
        Dim shortcut As New Rectangle(110, 0, 50, 22)
        Dim blank As Bitmap = Draw(main.mnuVSepOne, DrawItemState.None)
        ' A separator must draw the same whether it is selected or not.
        Assert.False(Differs(blank, Draw(main.mnuVSepOne, DrawItemState.Selected), text))
        Assert.True(Differs(blank, Draw(main.mnuConnect, DrawItemState.None), text))
        Assert.True(Differs(Draw(main.mnuFind, DrawItemState.None), Draw(main.mnuFilter, DrawItemState.None), shortcut))
        main.mnuToolTitle.Checked = True
        Dim checkedItem As Bitmap = Draw(main.mnuToolTitle, DrawItemState.None)
        main.mnuToolTitle.Checked = False
        Assert.True(Differs(checkedItem, Draw(main.mnuToolTitle, DrawItemState.None), glyph))
        Assert.True(Differs(Draw(main.mnuConnect, DrawItemState.None), Draw(main.mnuConnect, DrawItemState.Selected), text))
        main.mnuConnect.Enabled = False
        ' This small box sits where the first letters start. A disabled item must not draw them
        ' like an enabled one.
        Assert.True(Differs(Draw(main.mnuConnect, DrawItemState.None), Draw(main.mnuDisconnect, DrawItemState.None), New Rectangle(32, 8, 8, 6)))
        ' A top-level item must change within its first 20 pixels when hot-lit.
        Assert.True(Differs(Draw(main.mnuFile, DrawItemState.None), Draw(main.mnuFile, DrawItemState.HotLight), New Rectangle(0, 0, 20, 22)))
    End Sub

    <Fact>
    Public Sub AssociatedIconsGiveEveryItemAnIconAndKeepFoldersOnTop()
        Dim main As EazyMain = StartMain()
        Dim folder As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(folder, "zfolder"))
        Directory.CreateDirectory(Path.Combine(folder, "bfolder"))
        File.WriteAllText(Path.Combine(folder, "a.txt"), "a")
        File.WriteAllText(Path.Combine(folder, "c.htm"), "c")
        ' AssIcons is set to True so that the client list is filled with associated icons.
        AssIcons = True
        Invoke(main, "SetFileIcons", folder)
        For Each item As ListViewItem In main.LVClient.Items
            Assert.InRange(item.ImageIndex, 0, main.LVClient.SmallImageList.Images.Count - 1)
            ' Image 0 goes to an item exactly when its Tag is an existing directory.
            Assert.Equal(Directory.Exists(CStr(item.Tag)), item.ImageIndex = 0)
        Next
        Assert.Equal(main.LVClient.SmallImageList.Images.Count, main.LVClient.LargeImageList.Images.Count)
        ' After a sort on column 0, the two folders must come first, ahead of both files.
        Invoke(main, "LVClient_ColumnClick", main.LVClient, New ColumnClickEventArgs(0))
        Assert.Equal(0, main.LVClient.Items(0).ImageIndex)
        Assert.Equal(0, main.LVClient.Items(1).ImageIndex)
        Assert.NotEqual(0, main.LVClient.Items(2).ImageIndex)
        ' Resets the shared setting so that other tests start with it off.
        AssIcons = False
    End Sub

End Class
