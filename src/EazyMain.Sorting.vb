' Handles the main form's display settings, the sorting of its client and server file lists, and
' the keyboard and menu shortcuts on those lists. Clicking a column picks a sort routine that
' reorders rows in place by swapping cell text between rows. A form-wide SortsizeFlag flips on
' every sorting click, so the direction alternates from click to click across both lists and all
' columns. Clicking the name column groups rows by image index instead of sorting them. Most
' routines swallow errors through Err.Clear, so a failure leaves a list partly reordered rather
' than raising.
Option Strict Off
Option Explicit On
Imports System.Net.Sockets
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports BrowseForFolder
Imports System.Drawing.Printing
Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on a change keyword and reapplies the matching form-level values to the controls.
    ''' A keyword not listed here does nothing. Any exception is swallowed, so the later lines of
    ''' that branch are skipped: Color.FromArgb throws when a component is outside 0–255, and the
    ''' controls after it then keep their old colors.
    ''' </summary>
    Private Sub Settingchanges(ByVal settings As String)
        Try
            If settings = "ModeChanged" Then
                ' Only "A", "I" and "U" are handled; any other typemode leaves the three menu
                ' checks and LblMode as they were. Each branch checks exactly one of the three
                ' menu items, so they behave like radio options.
                If typemode = "A" Then
                    typemode = "A"
                    mnuAscii.Checked = True
                    mnuBinary.Checked = False
                    mnuAuto.Checked = False
                    LblMode.Text = "Ascii Mode"
                ElseIf typemode = "I" Then
                    typemode = "I"
                    mnuAscii.Checked = False
                    mnuBinary.Checked = True
                    mnuAuto.Checked = False
                    LblMode.Text = "Binary Mode"
                ElseIf typemode = "U" Then
                    typemode = "U"
                    mnuAscii.Checked = False
                    mnuBinary.Checked = False
                    mnuAuto.Checked = True
                    LblMode.Text = "Auto Mode"
                End If
            ElseIf settings = "FontChanged" Then
                ' Each control gets its own Font instance built from the saved name, size and
                ' style. The two file lists share the CS settings, the queue and transferred lists
                ' share the QT settings, and the log uses its own.
                LVClient.Font = New Font(CSfntname, CSfntsize, CSfntstyle)
                lvserverfiles.Font = New Font(CSfntname, CSfntsize, CSfntstyle)
                LVQueue.Font = New Font(QTfntname, QTfntsize, QTfntstyle)
                LVTransfered.Font = New Font(QTfntname, QTfntsize, QTfntstyle)
                rtbMessages.Font = New Font(Logfntname, Logfntsize, Logfntstyle)
            ElseIf settings = "ListChanged" Then
                Listviewchange()
            ElseIf settings = "ColorChanged" Then
                ' The log and both transfer lists take the same Log background ARGB values, so
                ' they always change color together.
                rtbMessages.BackColor = Color.FromArgb(LogBackclrA, LogBackclrR, LogBackclrG, LogBackclrB)
                LVQueue.BackColor = Color.FromArgb(LogBackclrA, LogBackclrR, LogBackclrG, LogBackclrB)
                LVTransfered.BackColor = Color.FromArgb(LogBackclrA, LogBackclrR, LogBackclrG, LogBackclrB)
            ElseIf settings = "ConnectionChanged" Then
                SetFileIcons(ClientPath)
            End If
            settings = ""
        Catch
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Routes a generic Execute to the client or server action according to CSFlg. Any other CSFlg
    ''' value does nothing.
    ''' </summary>
    Private Sub mnuExecute_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If CSFlg = "Client" Then
            Call LVClient_DoubleClick(sender, e)
        ElseIf CSFlg = "Server" Then
            Call mnuSExecute_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the status panel and keeps the menu check equal to its visibility.
    ''' </summary>
    Private Sub mnuStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatus.Click
        If mnuStatus.Checked = True Then
            StatusPan.Visible = False
            mnuStatus.Checked = False
        Else
            StatusPan.Visible = True
            mnuStatus.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Toggles the status panel and toolbar together. It also sets the Status and ToolBar menu
    ''' checks, so those items stay in step with what is actually visible.
    ''' </summary>
    Private Sub mnuFullsreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFullsreen.Click
        If mnuFullsreen.Checked = True Then
            StatusPan.Visible = True
            TB.Visible = True
            mnuFullsreen.Checked = False
            mnuStatus.Checked = True
            mnuToolBar.Checked = True
        Else
            StatusPan.Visible = False
            TB.Visible = False
            mnuFullsreen.Checked = True
            mnuStatus.Checked = False
            mnuToolBar.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Column 0 groups server rows through SortByFileName. Columns 1 and 2 sort by size or date,
    ''' alternating direction. Clicks on other columns change nothing except turning off the
    ''' built-in sort.
    ''' </summary>
    Private Sub lvserverfiles_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvserverfiles.ColumnClick
        Try
            ' This stops the ListView's built-in sort from reordering the rows after they are
            ' swapped by hand.
            lvserverfiles.Sorting = SortOrder.None
            Select Case e.Column
                Case 0
                    SortByFileName(lvserverfiles)
                ' SortsizeFlag is shared with LVClient_ColumnClick. If an ascending sort on this
                ' list is followed by a click on any sortable column of either list, that next
                ' sort runs descending.
                Case 1, 2
                    If (SortsizeFlag = False) Then
                        SortByFileSizeAscendingServer(lvserverfiles, e.Column)
                        SortsizeFlag = True
                    Else
                        SortByFileSizeDescendingServer(lvserverfiles, e.Column)
                        SortsizeFlag = False
                    End If
            End Select
        Catch
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Exchange sort, O(n²): for each position j it compares every later row k and swaps the two
    ''' rows' contents whenever row j is larger. After pass j, row j holds the smallest of the rows
    ''' from j onward. idx 1 compares Val of the size cell and idx 2 compares CDate of the date
    ''' cell. Every row must have subitems 1–5. A missing subitem throws, the error is caught, and
    ''' the sort stops where it was.
    ''' </summary>
    Private Sub SortByFileSizeAscendingServer(ByVal lview As ListView, ByVal idx As Integer)
        Dim fname, size, ffdate, attrib, fowner, fgroup As String, icindex As Integer
        Dim k, j As Integer
        Dim txt1, txt2
        Try
            ' Worked example with sizes 300, 20, 100. With j=0 the first compare swaps to 20, 300,
            ' 100; 20 against 100 keeps them. With j=1, 300 against 100 swaps, giving 20, 100,
            ' 300.
            For j = 0 To lview.Items.Count - 1
                For k = j + 1 To lview.Items.Count - 1
                    If idx = 1 Then
                        ' txt1 and txt2 are untyped, so the comparison follows the converted type.
                        ' With Val, "20" sorts before "100"; as plain text "100" would come
                        ' first. A blank size counts as 0.
                        txt1 = Val(lview.Items.Item(j).SubItems(1).Text)
                        txt2 = Val(lview.Items.Item(k).SubItems(1).Text)
                    ElseIf idx = 2 Then
                        ' If a date cell cannot be converted, CDate throws. The error is swallowed
                        ' and the list stays as far as the sort had got.
                        txt1 = CDate(lview.Items.Item(j).SubItems(2).Text)
                        txt2 = CDate(lview.Items.Item(k).SubItems(2).Text)
                    End If
                    ' The ListViewItem objects stay in place and only Text, ImageIndex and
                    ' subitems 1–5 are exchanged. Other item properties, such as ForeColor, Font
                    ' or Tag, stay with the row position.
                    If txt1 > txt2 Then
                        fname = lview.Items.Item(j).Text
                        icindex = lview.Items.Item(j).ImageIndex
                        size = lview.Items.Item(j).SubItems(1).Text
                        ffdate = lview.Items.Item(j).SubItems(2).Text
                        attrib = lview.Items.Item(j).SubItems(3).Text
                        fowner = lview.Items.Item(j).SubItems(4).Text
                        fgroup = lview.Items.Item(j).SubItems(5).Text
                        lview.Items.Item(j).Text = lview.Items.Item(k).Text
                        lview.Items.Item(j).ImageIndex = lview.Items.Item(k).ImageIndex
                        lview.Items.Item(j).SubItems(1).Text = lview.Items.Item(k).SubItems(1).Text
                        lview.Items.Item(j).SubItems(2).Text = lview.Items.Item(k).SubItems(2).Text
                        lview.Items.Item(j).SubItems(3).Text = lview.Items.Item(k).SubItems(3).Text
                        lview.Items.Item(j).SubItems(4).Text = lview.Items.Item(k).SubItems(4).Text
                        lview.Items.Item(j).SubItems(5).Text = lview.Items.Item(k).SubItems(5).Text

                        lview.Items.Item(k).Text = fname
                        lview.Items.Item(k).ImageIndex = icindex
                        lview.Items.Item(k).SubItems(1).Text = size
                        lview.Items.Item(k).SubItems(2).Text = ffdate
                        lview.Items.Item(k).SubItems(3).Text = attrib
                        lview.Items.Item(k).SubItems(4).Text = fowner
                        lview.Items.Item(k).SubItems(5).Text = fgroup
                    End If
                Next
            Next
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Same exchange sort as the server version, but over the four client columns 0–3. idx 0
    ''' compares the name text, 1 compares the size via Val, and 2 and 3 compare via CDate. Val
    ''' reads only leading numeric characters, so a size shown as "1,024" counts as 1.
    ''' </summary>
    Private Sub SortByFileSizeAscendingClient(ByVal lview As ListView, ByVal idx As Integer)
        Dim fname, size, ffdate, ftime As String, k As Integer, icindex As Integer
        Dim j As Integer
        Dim txt1, txt2
        Try
            For j = 0 To lview.Items.Count - 1
                For k = j + 1 To lview.Items.Count - 1
                    If idx = 1 Then
                        txt1 = Val(lview.Items.Item(j).SubItems(1).Text)
                        txt2 = Val(lview.Items.Item(k).SubItems(1).Text)
                    ElseIf idx = 0 Then
                        ' Names are compared as strings through late binding, because txt1 and
                        ' txt2 are untyped.
                        txt1 = lview.Items.Item(j).Text
                        txt2 = lview.Items.Item(k).Text
                    ElseIf idx = 2 Then
                        txt1 = CDate(lview.Items.Item(j).SubItems(2).Text)
                        txt2 = CDate(lview.Items.Item(k).SubItems(2).Text)
                    ElseIf idx = 3 Then
                        txt1 = CDate(lview.Items.Item(j).SubItems(3).Text)
                        txt2 = CDate(lview.Items.Item(k).SubItems(3).Text)
                    End If
                    ' The swap moves Text, subitems 1–3 and ImageIndex; any further subitems a row
                    ' may have stay behind.
                    If txt1 > txt2 Then
                        fname = lview.Items.Item(j).Text
                        size = lview.Items.Item(j).SubItems(1).Text
                        ffdate = lview.Items.Item(j).SubItems(2).Text
                        ftime = lview.Items.Item(j).SubItems(3).Text
                        icindex = lview.Items.Item(j).ImageIndex

                        lview.Items.Item(j).Text = lview.Items.Item(k).Text
                        lview.Items.Item(j).SubItems(1).Text = lview.Items.Item(k).SubItems(1).Text
                        lview.Items.Item(j).SubItems(2).Text = lview.Items.Item(k).SubItems(2).Text
                        lview.Items.Item(j).SubItems(3).Text = lview.Items.Item(k).SubItems(3).Text
                        lview.Items.Item(j).ImageIndex = lview.Items.Item(k).ImageIndex

                        lview.Items.Item(k).Text = fname
                        lview.Items.Item(k).SubItems(1).Text = size
                        lview.Items.Item(k).SubItems(2).Text = ffdate
                        lview.Items.Item(k).SubItems(3).Text = ftime
                        lview.Items.Item(k).ImageIndex = icindex
                    End If
                Next
            Next
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of SortByFileSizeAscendingServer with the comparison reversed. After pass j, row j
    ''' holds the largest remaining size or date. For 20, 300, 100 the result is 300, 100, 20.
    ''' </summary>
    Private Sub SortByFileSizeDescendingServer(ByVal lview As ListView, ByVal idx As Integer)
        Dim fname, size, ffdate, attrib, fowner, fgroup As String, icindex As Integer
        Dim j As Integer, k As Integer
        Dim txt1, txt2
        Try
            For j = 0 To lview.Items.Count - 1
                For k = j + 1 To lview.Items.Count - 1
                    If idx = 1 Then
                        txt1 = Val(lview.Items.Item(j).SubItems(1).Text)
                        txt2 = Val(lview.Items.Item(k).SubItems(1).Text)
                    ElseIf idx = 2 Then
                        txt1 = CDate(lview.Items.Item(j).SubItems(2).Text)
                        txt2 = CDate(lview.Items.Item(k).SubItems(2).Text)
                    End If
                    ' Swapping when row j is smaller pulls larger values to the front. Equal
                    ' values are never swapped.
                    If txt1 < txt2 Then
                        fname = lview.Items.Item(j).Text
                        icindex = lview.Items.Item(j).ImageIndex
                        size = lview.Items.Item(j).SubItems(1).Text
                        ffdate = lview.Items.Item(j).SubItems(2).Text
                        attrib = lview.Items.Item(j).SubItems(3).Text
                        fowner = lview.Items.Item(j).SubItems(4).Text
                        fgroup = lview.Items.Item(j).SubItems(5).Text

                        lview.Items.Item(j).Text = lview.Items.Item(k).Text
                        lview.Items.Item(j).ImageIndex = lview.Items.Item(k).ImageIndex
                        lview.Items.Item(j).SubItems(1).Text = lview.Items.Item(k).SubItems(1).Text
                        lview.Items.Item(j).SubItems(2).Text = lview.Items.Item(k).SubItems(2).Text
                        lview.Items.Item(j).SubItems(3).Text = lview.Items.Item(k).SubItems(3).Text
                        lview.Items.Item(j).SubItems(4).Text = lview.Items.Item(k).SubItems(4).Text
                        lview.Items.Item(j).SubItems(5).Text = lview.Items.Item(k).SubItems(5).Text

                        lview.Items.Item(k).Text = fname
                        lview.Items.Item(k).ImageIndex = icindex
                        lview.Items.Item(k).SubItems(1).Text = size
                        lview.Items.Item(k).SubItems(2).Text = ffdate
                        lview.Items.Item(k).SubItems(3).Text = attrib
                        lview.Items.Item(k).SubItems(4).Text = fowner
                        lview.Items.Item(k).SubItems(5).Text = fgroup
                    End If
                Next
            Next
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of SortByFileSizeAscendingClient with the comparison reversed, over columns 0–3.
    ''' Name, size or date values end up largest first.
    ''' </summary>
    Private Sub SortByFileSizeDescendingClient(ByVal lview As ListView, ByVal idx As Integer)
        Dim fname, size, ffdate, ftime As String, k As Integer, icindex As Integer
        Dim j As Integer
        Dim txt1, txt2
        Try
            For j = 0 To lview.Items.Count - 1
                For k = j + 1 To lview.Items.Count - 1
                    If idx = 1 Then
                        txt1 = Val(lview.Items.Item(j).SubItems(1).Text)
                        txt2 = Val(lview.Items.Item(k).SubItems(1).Text)
                    ElseIf idx = 0 Then
                        txt1 = lview.Items.Item(j).Text
                        txt2 = lview.Items.Item(k).Text
                    ElseIf idx = 2 Then
                        txt1 = CDate(lview.Items.Item(j).SubItems(2).Text)
                        txt2 = CDate(lview.Items.Item(k).SubItems(2).Text)
                    ElseIf idx = 3 Then
                        txt1 = CDate(lview.Items.Item(j).SubItems(3).Text)
                        txt2 = CDate(lview.Items.Item(k).SubItems(3).Text)
                    End If
                    ' Only the four client columns and the image index move between rows; the rest
                    ' of each item stays in its position.
                    If txt1 < txt2 Then
                        fname = lview.Items.Item(j).Text
                        size = lview.Items.Item(j).SubItems(1).Text
                        ffdate = lview.Items.Item(j).SubItems(2).Text
                        ftime = lview.Items.Item(j).SubItems(3).Text
                        icindex = lview.Items.Item(j).ImageIndex

                        lview.Items.Item(j).Text = lview.Items.Item(k).Text
                        lview.Items.Item(j).SubItems(1).Text = lview.Items.Item(k).SubItems(1).Text
                        lview.Items.Item(j).SubItems(2).Text = lview.Items.Item(k).SubItems(2).Text
                        lview.Items.Item(j).SubItems(3).Text = lview.Items.Item(k).SubItems(3).Text
                        lview.Items.Item(j).ImageIndex = lview.Items.Item(k).ImageIndex

                        lview.Items.Item(k).Text = fname
                        lview.Items.Item(k).SubItems(1).Text = size
                        lview.Items.Item(k).SubItems(2).Text = ffdate
                        lview.Items.Item(k).SubItems(3).Text = ftime
                        lview.Items.Item(k).ImageIndex = icindex
                    End If
                Next
            Next
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Groups rows rather than sorting them. Every row whose ImageIndex equals the chosen value is
    ''' removed and re-added at the end, in its original order. All other rows keep their order at
    ''' the front. Subitems 4 and 5 are carried along only when the list's name is LVSERVERFILES, in
    ''' any case.
    ''' </summary>
    Private Sub SortByFileName(ByVal Lview As ListView)
        Dim j As Integer

        Dim iSize As String
        Dim iAttr As String
        Dim iModDate As String
        Dim ialpha As Integer
        Dim icount As Integer
        Dim igreen, ired, iblue, iindex As Integer
        Dim i As Integer
        Dim ifontname As String
        Dim ifonstyle As FontStyle
        Dim ifontsize As Single
        Dim ifilename As String
        Dim iowner As String
        Dim igroup As String
        Try
            icount = Lview.Items.Count
            ' imgflag alternates the target index between 9 and 8 on each call. Successive clicks
            ' therefore move first the index-9 rows, then the index-8 rows, to the end.
            If imgflag = False Then
                iindex = 9
                imgflag = True
            Else
                iindex = 8
                imgflag = False
            End If
            j = 0
            ' Trace with rows A(8), B(9), C(8), D(9) and target 9. B is moved, giving A, C, D, B.
            ' D is then moved, giving A, C, B, D. The scan stops when j passes the shrunken
            ' icount.
            While j <= icount - 1
                If Lview.Items.Item(j).ImageIndex = iindex Then
                    ifilename = Lview.Items.Item(j).Text
                    iSize = Lview.Items.Item(j).SubItems(1).Text
                    iModDate = Lview.Items.Item(j).SubItems(2).Text
                    iAttr = Lview.Items.Item(j).SubItems(3).Text

                    If (UCase(Lview.Name) = "LVSERVERFILES") Then
                        iowner = Lview.Items.Item(j).SubItems(4).Text
                        igroup = Lview.Items.Item(j).SubItems(5).Text
                    End If

                    ialpha = Lview.Items.Item(j).ForeColor.A
                    ired = Lview.Items.Item(j).ForeColor.R
                    igreen = Lview.Items.Item(j).ForeColor.G
                    iblue = Lview.Items.Item(j).ForeColor.B

                    ifontname = Lview.Items.Item(j).Font.Name
                    ifontsize = Lview.Items.Item(j).Font.Size
                    ifonstyle = Lview.Items.Item(j).Font.Style


                    ' Removing item j shifts every later item up by one. Stepping j back and
                    ' shrinking icount keeps the scan on items not yet visited. Re-added
                    ' items land past the shrunken limit, so the loop never picks them up again.
                    Lview.Items.Item(j).Remove()
                    ' When j>0, stepping back re-checks row j-1, which already failed the test.
                    ' The next pass just increments j back to the row that shifted into the
                    ' removed slot.
                    If j = 0 Then
                        j = 0
                    Else
                        j = j - 1
                    End If
                    icount = icount - 1
                    i = Lview.Items.Count

                    ' The re-added item gets its index as the count before Add, which is the new
                    ' last position. Only text, image index, subitems, fore color and font are
                    ' carried over.
                    Lview.Items.Add(ifilename, iindex)
                    Lview.Items.Item(i).SubItems.Add(iSize)
                    Lview.Items.Item(i).SubItems.Add(iModDate)
                    Lview.Items.Item(i).SubItems.Add(iAttr)
                    If (UCase(Lview.Name) = "LVSERVERFILES") Then
                        Lview.Items.Item(i).SubItems.Add(iowner)
                        Lview.Items.Item(i).SubItems.Add(igroup)
                    End If

                    ' ForeColor and Font are rebuilt from saved components because the original
                    ' item has already been removed.
                    Lview.Items.Item(i).ForeColor = Color.FromArgb(ialpha, ired, igreen, iblue)
                    Lview.Items.Item(i).Font = New Font(ifontname, ifontsize, ifonstyle)

                Else
                    j = j + 1
                End If
            End While
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Moves every row whose ImageIndex is not 0 to the end, keeping their relative order. Rows
    ''' with index 0 stay first in their current order. The remove, step-back and re-add loop works
    ''' exactly as in SortByFileName. The copy keeps each row's own ImageIndex, read into imagio, so
    ''' the starting value 9 is never used.
    ''' </summary>
    Private Sub sortClient(ByVal lview As ListView)
        Dim i, j As Integer
        Dim iSize As String
        Dim iType As String
        Dim iModDate As String
        Dim ialpha As Integer
        Dim igroup As String
        Dim icount As Integer
        Dim ired, igreen, iblue As Integer
        Dim ifontname As String
        Dim ifonstyle As FontStyle
        Dim ifontsize As Single
        Dim iowner As String
        Dim ifilename As String
        Dim imagio As Integer
        Try
            icount = lview.Items.Count
            imagio = 9
            ' imgflag is flipped here as in SortByFileName, but it plays no part in choosing which
            ' rows move.
            If imgflag = False Then
                imgflag = True
            Else
                imgflag = False
            End If
            j = 0
            While j <= icount - 1
                If lview.Items.Item(j).ImageIndex <> 0 Then
                    ifilename = lview.Items.Item(j).Text
                    iSize = lview.Items(j).SubItems(1).Text
                    iModDate = lview.Items(j).SubItems(2).Text
                    iType = lview.Items(j).SubItems(3).Text
                    If (UCase(lview.Name) = "LVSERVERFILES") Then
                        iowner = lview.Items(j).SubItems(4).Text
                        igroup = lview.Items(j).SubItems(5).Text
                    End If
                    imagio = lview.Items(j).ImageIndex
                    ialpha = lview.Items(j).ForeColor.A
                    ired = lview.Items(j).ForeColor.R
                    igreen = lview.Items(j).ForeColor.G
                    iblue = lview.Items(j).ForeColor.B

                    ifontname = lview.Items(j).Font.Name
                    ifontsize = lview.Items(j).Font.Size
                    ifonstyle = lview.Items(j).Font.Style

                    lview.Items.Item(j).Remove()
                    If j = 0 Then
                        j = 0
                    Else
                        j = j - 1
                    End If
                    icount = icount - 1
                    i = lview.Items.Count

                    lview.Items.Add(ifilename, imagio)
                    lview.Items(i).SubItems.Add(iSize)
                    lview.Items(i).SubItems.Add(iModDate)
                    lview.Items(i).SubItems.Add(iType)
                    If (UCase(lview.Name) = "LVSERVERFILES") Then
                        lview.Items(i).SubItems.Add(iowner)
                        lview.Items(i).SubItems.Add(igroup)
                    End If
                    lview.Items.Item(i).ForeColor = Color.FromArgb(ialpha, ired, igreen, iblue)
                    lview.Items.Item(i).Font = New Font(ifontname, ifontsize, ifonstyle)

                Else
                    j = j + 1
                End If
            End While
        Catch
            Err.Clear()
        End Try
    End Sub


    ''' <summary>
    ''' Unlike the server handler, this one has no Try. The sort routines it calls catch their own
    ''' errors.
    ''' </summary>
    Private Sub LVClient_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LVClient.ColumnClick
        LVClient.Sorting = SortOrder.None

        Select Case e.Column
            Case 0
                If AssIcons = False Then
                    SortByFileName(LVClient)
                Else
                    ' With AssIcons on, the rows are first sorted by name and then sortClient
                    ' moves the rows with a non-zero image index to the end. sortClient keeps
                    ' relative order, so both groups stay name-sorted. Running these two calls in
                    ' the reverse order would undo the grouping.
                    If (SortsizeFlag = False) Then
                        SortByFileSizeAscendingClient(LVClient, e.Column)
                        sortClient(LVClient)
                        SortsizeFlag = True
                    Else
                        SortByFileSizeDescendingClient(LVClient, e.Column)
                        sortClient(LVClient)
                        SortsizeFlag = False
                    End If
                End If
            ' Size column: rows are compared by Val of subitem 1 and the direction alternates
            ' through the shared SortsizeFlag.
            Case 1
                If (SortsizeFlag = False) Then
                    SortByFileSizeAscendingClient(LVClient, e.Column)
                    SortsizeFlag = True
                Else
                    SortByFileSizeDescendingClient(LVClient, e.Column)
                    SortsizeFlag = False
                End If
            ' Both date columns go through CDate. A cell that cannot be converted ends the sort
            ' early, with no message.
            Case 2, 3
                If (SortsizeFlag = False) Then
                    SortByFileSizeAscendingClient(LVClient, e.Column)
                    SortsizeFlag = True
                Else
                    SortByFileSizeDescendingClient(LVClient, e.Column)
                    SortsizeFlag = False
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Clears only the server list, then calls Closechanges and then Disconnect, in that order. The
    ''' client list is left untouched.
    ''' </summary>
    Private Sub ErrorTrap()
        lvserverfiles.Items.Clear()
        Closechanges()
        Disconnect()
    End Sub

    ''' <summary>
    ''' Works on the first selected client row only. An empty selection returns before anything
    ''' runs. Any failure to start the process is swallowed.
    ''' </summary>
    Private Sub ExecuteClientFile(ByVal action As String)
        Dim filepath As String
        Try
            If LVClient.SelectedItems.Count = 0 Then Exit Sub
            filepath = TxtClientPath.Text
            ' A backslash is added only when missing. "C:\" with "a.txt" gives "C:\a.txt", and
            ' "C:\Temp" gives "C:\Temp\a.txt".
            If filepath.EndsWith("\") = True Then
                filepath = filepath & LVClient.SelectedItems(0).Text
            Else
                filepath = filepath & "\" & LVClient.SelectedItems(0).Text
            End If
            ' "E" passes the path straight to Process.Start. Any other action string opens the
            ' file in Notepad instead.
            If action = "E" Then
                System.Diagnostics.Process.Start(filepath)
            Else
                ' The path is wrapped in quotes so Notepad receives a name containing spaces as
                ' one argument.
                System.Diagnostics.Process.Start("Notepad.exe", """" & filepath & """")
            End If
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub mnuCExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCExecute.Click
        ExecuteClientFile("E")
    End Sub

    Private Sub mnuCView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCView.Click
        ExecuteClientFile("V")
    End Sub

    ''' <summary>
    ''' The single-key checks come before the Control test, so Ctrl+Delete or Ctrl+F5 act like plain
    ''' Delete or F5. Ctrl is honored only with A.
    ''' </summary>
    Private Sub LVClient_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LVClient.KeyDown
        ' Enter behaves like a double-click.
        If e.KeyCode = Keys.Enter Then
            LVClient_DoubleClick(sender, e)
        ElseIf e.KeyCode = Keys.Delete Then
            ClientDelete()
        ElseIf e.KeyCode = Keys.Back Then
            btnCUP_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 clears the list first, and SetFileIcons then repopulates it from ClientPath.
            LVClient.Items.Clear()
            SetFileIcons(ClientPath)
        ElseIf e.KeyCode = Keys.F2 Then
            mnuCRename_Click(sender, e)
        ElseIf e.Control Then
            If e.KeyCode = Keys.A Then mnuCSelectAll_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Key mapping matching the client list, routed to the server-side handlers. As there, the
    ''' single-key checks come before Ctrl+A.
    ''' </summary>
    Private Sub lvserverfiles_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvserverfiles.KeyDown
        ' Enter opens the server entry as a double-click would.
        If e.KeyCode = Keys.Enter Then
            lvserverfiles_DoubleClick(sender, e)
        ElseIf e.KeyCode = Keys.Delete Then
            mnuSDelete_Click(sender, e)
        ElseIf e.KeyCode = Keys.Back Then
            btnSUP_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            ' Unlike the client F5, this calls RefreshServer directly without clearing
            ' lvserverfiles here first.
            RefreshServer()
        ElseIf e.KeyCode = Keys.F2 Then
            mnuSRename_Click(sender, e)
        ElseIf e.Control Then
            If e.KeyCode = Keys.A Then mnuSSelectAll_Click(sender, e)
        End If
    End Sub
End Class
