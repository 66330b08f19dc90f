''' <summary>
''' Main window for browsing a collection kept as a spreadsheet. The chosen collection's sheet is
''' read into dtData through OLE DB and shown in ListView1 with one image per row, grouped by a
''' chosen column. Edits, additions and deletions change dtData and the list together until SaveData
''' writes a new workbook through Excel automation. UpdateList builds columns and items,
''' CreateGroups builds one key-to-group table per list column, and SetGroups applies one of them,
''' so any change to item text must be followed by CreateGroups and then SetGroups. Searches copy
''' matching rows into dtSearch and redraw the list from them. The list's last column holds a number
''' that ShowItem, the editor and the tooltips pass to DataHandling.FindIndex to find the row in
''' dtData. ButtonControl and PanelControl switch which commands and panels are live in each mode.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' One table per ListView column, indexed like ListView1.Columns, mapping a group key to its
    ''' ListViewGroup; rebuilt by CreateGroups and read by SetGroups.
    ''' </summary>
    Private groupTables() As Collections.Hashtable

    Private Class ListViewGroupSorter
        Implements IComparer

        ''' <summary>
        ''' Ascending keeps String.Compare's result; any other value, including None, reverses it.
        ''' </summary>
        Private order As SortOrder
        Public Sub New(ByVal theOrder As SortOrder)

            Me.order = theOrder
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare

            ' Groups are ordered by header text, which is the same key that CreateGroupsTable
            ' stores.
            Dim result As Integer = String.Compare(DirectCast(x, ListViewGroup).Header, DirectCast(y, ListViewGroup).Header)
            If order = SortOrder.Ascending Then
                Return result
            Else
                Return -result
            End If

        End Function
    End Class

    ''' <summary>
    ''' Index of the column the list is grouped on, shared by lbx and ListView1. It survives a
    ''' reload and is reset to 0 in UpdateList when the new collection has fewer columns.
    ''' </summary>
    Dim IntGroupColumn As Integer = 0
    ''' <summary>
    ''' Groups are applied only when themes are present; without them a column click still flips the
    ''' sort order but leaves the groups alone.
    ''' </summary>
    Dim isRunningXPOrLater As Boolean = OSFeature.Feature.IsPresent(OSFeature.Themes)
    ''' <summary>
    ''' Remembers the chosen view so UpdateList can restore it after a load forces Details view.
    ''' </summary>
    Dim strLastView As Windows.Forms.View
    Dim IntX As Integer
    Dim IntY As Integer
    Dim blnSearchOn As Boolean = False

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Puts back the culture that was replaced with en-US in frmMain_Load.
        thisThread.CurrentCulture = originalCulture

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'enforce culture for db operation
        thisThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        Me.Text = Application.ProductName & " - v" & Application.ProductVersion & " " & gvInstallType

        ' Until a collection is loaded, only the sixth flag is set, so Settings is the only
        ' command enabled.
        ButtonControl("000001000")

        ' If the settings cannot be read, the message is shown and the form closes without
        ' building the list.
        If AppSettings.InitialiseSystem() Then

            LoadCollections()
            CreateMyListView()

            ' Embedded bitmap kept in oBitmap; txtItem_LostFocus puts it in both image lists when
            ' an edited image file cannot be opened.
            Dim oBitmapName As String = "garvinor.pimp.jpg"
            Dim oAssembly As Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            Dim oStream As System.IO.Stream = oAssembly.GetManifestResourceStream(oBitmapName)
            oBitmap = CType(Image.FromStream(oStream), Bitmap)

            ' The Version menu entry is hidden when the control file is missing from the current
            ' folder.
            If Not System.IO.File.Exists(gvCurrentFolder & gvControlFile) Then
                muiVersion.Visible = False
            End If

            ' A stored WindowState of 0 opens normal; any other value opens maximised.
            Me.WindowState = IIf(AppSettings.Environment.WindowState = 0, FormWindowState.Normal, FormWindowState.Maximized)

        Else
            Messages.Msg("An error has been encountered while reading system settings.", "E", "Invalid system.xml file.")
            CloseOff()
        End If


    End Sub

    ''' <summary>
    ''' Blank slots are skipped here, so GetDataPath, GetImagePath and SetImageSize map the chosen
    ''' entry back to its slot with GetCollectionSlot.
    ''' </summary>
    Public Sub LoadCollections()

        ' The previous position is reapplied after the list is rebuilt, so reloading the names
        ' keeps the same entry chosen. With no previous choice, the first name is picked.
        Dim intCboIndex As Integer = cboCollection.SelectedIndex

        cboCollection.Items.Clear()

        ' Example: names "Books", "" and "Films" give the entries Books and Films, and choosing
        ' Films maps back to slot index 2.
        If AppSettings.Data.CollectionName1 <> "" Then cboCollection.Items.Add(AppSettings.Data.CollectionName1)
        If AppSettings.Data.CollectionName2 <> "" Then cboCollection.Items.Add(AppSettings.Data.CollectionName2)
        If AppSettings.Data.CollectionName3 <> "" Then cboCollection.Items.Add(AppSettings.Data.CollectionName3)

        If intCboIndex > -1 Then
            cboCollection.SelectedIndex = intCboIndex
        ElseIf cboCollection.Items.Count > 0 Then
            cboCollection.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' The slot of the chosen collection, found by its name: 0, 1 and 2 for slots 1, 2 and 3, and
    ''' -1 when none is chosen.
    ''' </summary>
    Public Function GetCollectionSlot() As Integer

        ' IndexOf returns the first match, so if two slots share a name, both entries resolve to
        ' the lower slot.
        Return Array.IndexOf(New String() {AppSettings.Data.CollectionName1, AppSettings.Data.CollectionName2, AppSettings.Data.CollectionName3}, cboCollection.SelectedItem)

    End Function

    Public Function GetDataPath() As String

        Select Case GetCollectionSlot()

            Case 0
                Return AppSettings.Data.DataPath1

            Case 1
                Return AppSettings.Data.DataPath2

            Case 2
                Return AppSettings.Data.DataPath3

            Case Else
                ' An empty path is how btnLoadOk knows no collection is chosen.
                Return ""

        End Select

    End Function

    Public Function GetImagePath() As String

        Select Case GetCollectionSlot()

            Case 0
                Return AppSettings.Data.ImageFolder1

            Case 1
                Return AppSettings.Data.ImageFolder2

            Case 2
                Return AppSettings.Data.ImageFolder3

            Case Else
                Return ""

        End Select

    End Function

    Public Sub SetImageSize(ByVal MyW As Integer, ByVal MyH As Integer)

        ' With no collection chosen, the slot is -1 and nothing is stored.
        Select Case GetCollectionSlot()

            Case 0
                AppSettings.Data.ImageWidth1 = MyW
                AppSettings.Data.ImageHeight1 = MyH

            Case 1
                AppSettings.Data.ImageWidth2 = MyW
                AppSettings.Data.ImageHeight2 = MyH

            Case 2
                AppSettings.Data.ImageWidth3 = MyW
                AppSettings.Data.ImageHeight3 = MyH

        End Select

    End Sub

    Private Sub CloseOff()


        ' The form is disposed straight after closing; this path is shared by the load failure in
        ' frmMain_Load and the exit commands.
        Me.Close()
        Me.Dispose()


    End Sub

    Private Sub xbLoad_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles xbLoad.Clicked, muiLoad.Click

        ' The reminder appears only when data is already loaded and the save-warning prompt is
        ' switched on; the actual load happens in btnLoadOk_Click.
        If dtData IsNot Nothing And AppSettings.MessagePrompts.msgSaveWarning Then
            Messages.Msg("Save any changes made prior to loading new collection.", "I", "")
        End If

        pnlLoadCol.Visible = True

    End Sub

    Private Sub CreateMyListView()

        ' Large icons are 80x80 and small ones 30x30; AddImageToList scales each image to these.
        imageListLarge.ImageSize = New Size(80, 80)
        imageListSmall.ImageSize = New Size(30, 30)

        imageListLarge.ColorDepth = Windows.Forms.ColorDepth.Depth32Bit
        imageListSmall.ColorDepth = Windows.Forms.ColorDepth.Depth32Bit

        ' Detaching and reattaching makes the list pick up the new sizes and colour depth.
        ListView1.LargeImageList = Nothing
        ListView1.SmallImageList = Nothing
        ListView1.LargeImageList = imageListLarge
        ListView1.SmallImageList = imageListSmall

        'add to form
        Me.Controls.Add(ListView1)
        ' This handler does the sorting and grouping, while ListView1_ColumnClick1, wired through
        ' Handles, keeps lbx in step.
        AddHandler ListView1.ColumnClick, AddressOf ListView1_ColumnClick

        ' Any other setting leaves strLastView at its default value of View.LargeIcon.
        Select Case AppSettings.Environment.DataView

            Case "Icon List"
                strLastView = View.LargeIcon
                muiViewDetails.Checked = False
                muiViewImages.Checked = True

            Case "Details List"
                strLastView = View.Details
                muiViewDetails.Checked = True
                muiViewImages.Checked = False

        End Select

    End Sub

    ''' <summary>
    ''' A full load (blnSearch False) rebuilds columns, lbx and the image lists from dt. A search
    ''' redraw keeps them and only refills the items, so dt must have the same columns as dtData.
    ''' Each progress step taken here is counted in the Maximum that btnLoadOk_Click sets.
    ''' </summary>
    Private Sub UpdateList(ByVal dt As DataTable, Optional ByVal showPbr As Boolean = True, Optional ByVal blnSearch As Boolean = False)

        Dim dc As DataColumn
        Dim dr As DataRow
        Dim intLoadedCnt As Integer = 0
        Dim intColCount As Integer = 0
        Dim intRowCount As Integer = 0
        Dim strImg1 As String
        Dim intColW As Integer

        ' Image and link columns are looked up again for each new collection, and the image size
        ' settings are reset to its values.
        If blnSearch = False Then
            IntImageCol = -1
            IntWeblinkCol = -1

            DataHandling.ImageSettings(True) 'reset image size settings

            imageListLarge.Images.Clear()
            imageListSmall.Images.Clear()
            lbx.Items.Clear()
        End If

        If blnSearch = False Then

            ' The first column is 200 wide and every later one is 100.
            intColW = 200

            For Each dc In dt.Columns

                ' Only the first column whose name matches, ignoring case, becomes the image
                ' column. Once hidden, it has no list column or lbx entry, so list indices can run
                ' behind dtData's column indices.
                If UCase(dt.Columns(intColCount).ColumnName) = UCase(AppSettings.Environment.ImageColumnMatch) And IntImageCol = -1 Then

                    IntImageCol = intColCount

                    If AppSettings.Environment.ShowImageColumn Then
                        ListView1.Columns.Add(dt.Columns(intColCount).ColumnName, intColW, HorizontalAlignment.Left)
                        lbx.Items.Add(dt.Columns(intColCount).ColumnName)
                    End If

                ElseIf UCase(dt.Columns(intColCount).ColumnName) = UCase(AppSettings.Environment.LinkColumnMatch) And IntWeblinkCol = -1 Then

                    IntWeblinkCol = intColCount

                    If AppSettings.Environment.ShowLinkColumn Then
                        ListView1.Columns.Add(dt.Columns(intColCount).ColumnName, intColW, HorizontalAlignment.Left)
                        lbx.Items.Add(dt.Columns(intColCount).ColumnName)
                    End If

                Else

                    ListView1.Columns.Add(dt.Columns(intColCount).ColumnName, intColW, HorizontalAlignment.Left)
                    lbx.Items.Add(dt.Columns(intColCount).ColumnName)

                End If

                intColCount += 1
                intColW = 100

            Next dc

        End If

        ' Progress steps are 1 here, 1 per row in each of the two row passes, and 1 each after
        ' CreateGroups and SetGroups. Example: with 10 rows and a start value of 2, the bar ends
        ' at 2 + 1 + 10 + 10 + 2 = 25, the Maximum of 10 * 2 + 5.
        If showPbr = True Then pbr.Value += 1

        ' A collection with no column at IntGroupColumn, the last one grouped on, starts grouped on
        ' its first.
        If IntGroupColumn >= lbx.Items.Count Then IntGroupColumn = 0
        lbx.SelectedIndex = IntGroupColumn
        lblSearchType.Text = "Searching on " & lbx.Items.Item(lbx.SelectedIndex).ToString
        ' The column is looked up in dtData by name, so the type check still holds when hidden
        ' columns shift the lbx positions.
        DataHandling.SearchType(dtData.Columns(lbx.SelectedItem).DataType, cboSearch, txtSearch)

        intLoadedCnt = 0
        strImg1 = ""

        ' These are zeroed before the image pass and read afterwards to report the size of the
        ' loaded images.
        gvImgLoadW = 0
        gvImgLoadH = 0

        For Each dr In dt.Rows

            If blnSearch = False Then

                If IntImageCol = -1 Then
                    strImg1 = "-"
                Else
                    ' A row with no image name passes "-" to AddImageToList.
                    strImg1 = IIf(dr(IntImageCol) Is DBNull.Value, "-", dr(IntImageCol))
                End If

                ListViewTools.AddImageToList(imageListLarge, imageListSmall, strImg1)

            End If

            ' The item text comes from the first column, or "-" when null. The image index is the
            ' value in the table's last column, and rows from a search keep that value, so they
            ' still point at the images added by the full load.
            ListView1.Items.Add(CStr(IIf(dr(0) Is DBNull.Value, "-", dr(0))), CInt(dr(dt.Columns.Count - 1)))
            intLoadedCnt += 1

            If showPbr = True Then pbr.Value += 1

        Next dr

        If blnSearch = False Then

            lblSetSize.Text = "Set Image Size : " & gvImgRecWdt & " x " & gvImgRecHgt

            If intLoadedCnt > 0 Then lblSetSize.Text &= " - Loaded Image Size : " & gvImgLoadW & " x " & gvImgLoadH

            ' The prompt appears only when rows were loaded and the loaded size is smaller than
            ' the stored size in either width or height.
            If (gvImgLoadW < gvImgRecWdt Or gvImgLoadH < gvImgRecHgt) And intLoadedCnt > 0 AndAlso AppSettings.MessagePrompts.msgRecalibrate Then

                If Messages.Msg("The current image size settings for this collection are incorrect. Do you want to recalibrate settings?" & vbCr & "Current Settings : " & gvImgRecWdt & " x " & gvImgRecHgt & vbCr & "Loaded Image Size : " & gvImgLoadW & " x " & gvImgLoadH, "C", "") Then

                    ' New sizes go to the chosen collection's slot and are written to the settings
                    ' file. They take effect on the next load.
                    gvImgRecWdt = gvImgLoadW
                    gvImgRecHgt = gvImgLoadH

                    SetImageSize(gvImgRecWdt, gvImgRecHgt)
                    AppSettings.WriteXML()

                    Messages.Msg("Image Size Settings have been recalibrated. Reload collection to view change.", "I", "")

                End If

            End If

        End If

        intLoadedCnt = 0

        For Each dr In dt.Rows
            ' dtSearch is a clone of dtData, so dtData's column count is valid for either table.
            ListViewTools.AddItemToList(Me.ListView1, dtData.Columns.Count, intLoadedCnt, dr)
            intLoadedCnt += 1
            If showPbr = True Then pbr.Value += 1
        Next dr

        ' The item count is handed to AddRecord when a record is added.
        IntIndexCount = intLoadedCnt

        ' Setting the order sorts the items before groups are built.
        ListView1.Sorting = Windows.Forms.SortOrder.Ascending

        CreateGroups()

        If showPbr = True Then pbr.Value += 1

        SetGroups(IntGroupColumn)

        If showPbr = True Then pbr.Value += 1

        ListView1.View = strLastView

        Statistics()

    End Sub

    Private Sub CreateGroups()

        groupTables = Nothing
        ' Gives one slot for each list column plus one more; only the slots up to Count - 1 are
        ' filled.
        ReDim groupTables(ListView1.Columns.Count)

        For index As Integer = 0 To ListView1.Columns.Count - 1
            groupTables(index) = CreateGroupsTable(index)
        Next

    End Sub

    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' Clicking the grouped column again flips between descending and ascending. Clicking a new
        ' column on a themed system always starts ascending.
        If ListView1.Sorting = SortOrder.Descending OrElse (isRunningXPOrLater And e.Column <> IntGroupColumn) Then
            ListView1.Sorting = SortOrder.Ascending
        Else
            ListView1.Sorting = SortOrder.Descending
        End If
        IntGroupColumn = e.Column
        If isRunningXPOrLater Then
            SetGroups(e.Column)
        End If

    End Sub

    Private Function CreateGroupsTable(ByVal column As Integer) As Hashtable

        Dim newMap As New Hashtable
        For Each item As ListViewItem In ListView1.Items

            Dim key As String = item.SubItems(column).Text
            ' The first column is grouped by its first character, e.g. "Apple" and "Avocado" both
            ' go under "A". At load, empty first cells show as "-", so the text has a first
            ' character.
            If column = 0 Then key = key.Substring(0, 1)

            If Not newMap.Contains(key) Then
                newMap.Add(key, New ListViewGroup(key, HorizontalAlignment.Left))
            End If
        Next

        Return newMap

    End Function

    ''' <summary>
    ''' Keys are built exactly as in CreateGroupsTable, so every item finds its group only if
    ''' groupTables was rebuilt after the item's text last changed.
    ''' </summary>
    Private Sub SetGroups(ByVal column As Integer)

        ' Holds the layout until every item is in its new group.
        ListView1.BeginUpdate()
        ListView1.Groups.Clear()

        Dim map As Hashtable = groupTables(column)

        ' With no items the map is empty and the array has no elements, so no groups are added.
        Dim groups(map.Count - 1) As ListViewGroup
        map.Values.CopyTo(groups, 0)
        ' Group headers follow the list's current sort direction.
        Array.Sort(groups, New ListViewGroupSorter(ListView1.Sorting))

        ListView1.Groups.AddRange(groups)
        ' A copy of the items: Mono re-sorts the list as each item changes group.
        For Each item As ListViewItem In New ArrayList(ListView1.Items)
            Dim key As String = item.SubItems(column).Text
            If column = 0 Then key = key.Substring(0, 1)
            item.Group = CType(map(key), ListViewGroup)
        Next
        ListView1.EndUpdate()

    End Sub

    Private Sub lbx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbx.Click

        ChangeGroup()

    End Sub

    Private Sub ListView1_ColumnClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick

        ' Setting SelectedIndex from code does not raise lbx.Click, so this only mirrors the
        ' clicked column; the sorting is done in ListView1_ColumnClick.
        lbx.SelectedIndex = e.Column

    End Sub

    ''' <summary>
    ''' Same toggle as a column click, driven by the lbx selection, and it also switches the search
    ''' input to the new column's type.
    ''' </summary>
    Private Sub ChangeGroup()

        If lbx.SelectedIndex > -1 Then

            If ListView1.Sorting = SortOrder.Descending OrElse (isRunningXPOrLater And lbx.SelectedIndex <> IntGroupColumn) Then
                ListView1.Sorting = SortOrder.Ascending
            Else
                ListView1.Sorting = SortOrder.Descending
            End If

            IntGroupColumn = lbx.SelectedIndex

            If isRunningXPOrLater Then
                SetGroups(lbx.SelectedIndex)
            End If

            lblSearchType.Text = "Searching on [" & lbx.Items.Item(lbx.SelectedIndex).ToString & "]"

            DataHandling.SearchType(dtData.Columns(lbx.SelectedItem).DataType, cboSearch, txtSearch)

        End If

    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick

        ' Double-clicking is refused while the search panel is open and no search has produced
        ' results yet.
        If pnlSearch.Visible = True And dtSearch.Rows.Count = 0 Then
            Messages.Msg("You are currently in serach input mode. Loading of record data is not possible. Finish off or cancel search before trying to load record data.", "W", "")
        Else
            ShowItem(ListView1.SelectedIndices.Item(0))
        End If

    End Sub

    ''' <summary>
    ''' Fills the item panel with every column of the record from dtData, including the image, link
    ''' and last columns that the list may not show.
    ''' </summary>
    Private Sub ShowItem(ByVal MyViewIndex As Integer)

        'search item based on MyViewIndex, ensuring that searched (filtered) data matches that of full data load. this ensures that the correct record is found.

        Dim intLoop As Integer = 0
        Dim intIndex As Integer = -1
        Dim FullListIndex As Integer

        lnkWeblink.Visible = False

        If ListView1.SelectedItems.Count = 0 Then Exit Sub

        lbxItem.Items.Clear()
        lbxItemCol.Items.Clear()

        PanelControl(2)

        ' The list's last column holds the number that FindIndex maps to a row in dtData, so a
        ' record opened from search results is read from the full table.
        intIndex = ListView1.Items(MyViewIndex).SubItems(ListView1.Columns.Count - 1).Text

        lblItem.Text = ListView1.Items(MyViewIndex).SubItems(0).Text

        FullListIndex = DataHandling.FindIndex(dtData, intIndex)

        For intLoop = 0 To dtData.Columns.Count - 1
            ' The two list boxes run in parallel: entry n of lbxItemCol is "name : " for column n,
            ' and entry n of lbxItem is its value. The editing code depends on this pairing.
            lbxItemCol.Items.Add(dtData.Columns.Item(intLoop).ColumnName & " : ")
            lbxItem.Items.Add(dtData.Rows(FullListIndex).Item(intLoop))
        Next intLoop

        If IntWeblinkCol > -1 Then
            If dtData.Rows(FullListIndex).Item(IntWeblinkCol) IsNot DBNull.Value Then
                ' The link is shown only for values starting with "http" in any case, which also
                ' covers "https".
                If UCase(Mid(dtData.Rows(FullListIndex).Item(IntWeblinkCol), 1, 4)) = "HTTP" Then
                    lnkWeblink.Visible = True
                    gvCurrentWebLink = dtData.Rows(FullListIndex).Item(IntWeblinkCol)
                End If
            End If
        End If

        Try
            ' Backslashes are turned into the platform separator, e.g. "pics\a.jpg" becomes
            ' "pics/a.jpg" on Unix. Any failure, including an image column of -1, falls back to
            ' the list image at intIndex.
            Me.pbxItem.Image = Drawing.Image.FromFile(Replace(GetImagePath() & "\" & dtData.Rows(FullListIndex).Item(IntImageCol), "\", IO.Path.DirectorySeparatorChar))
        Catch
            Me.pbxItem.Image = imageListLarge.Images.Item(intIndex)
        End Try

    End Sub

    Private Sub btnItemClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemClose.Click, btnItemClose2.Click

        PanelControl(0)

    End Sub

    Private Sub lbxItem_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbxItem.MouseDoubleClick

        Dim IntViewIndex As Integer
        Dim intItemID As Integer

        ' The last entry is the table's last column, which holds the record number and cannot be
        ' edited.
        If lbxItem.SelectedIndex = lbxItem.Items.Count - 1 Then
            Messages.Msg("Record Identification value count be modified!", "I", "")
        Else
            If lbxItem.SelectedIndex > -1 And gvAllowEdit = True Then

                ' The edit box is placed over the clicked line, at a fixed x and 74 pixels below
                ' the click.
                txtItem.Location = New Point(422, e.Y + 74)

                IntViewIndex = ListView1.SelectedIndices.Item(0)
                intItemID = ListView1.Items(IntViewIndex).SubItems(ListView1.Columns.Count - 1).Text

                ' A null cell shows as a single space.
                txtItem.Text = IIf(dtData.Rows(DataHandling.FindIndex(dtData, intItemID)).Item(Me.lbxItem.SelectedIndex) Is DBNull.Value, " ", dtData.Rows(DataHandling.FindIndex(dtData, intItemID)).Item(Me.lbxItem.SelectedIndex))
                txtItem.Visible = True
                txtItem.Focus()

            End If
        End If
    End Sub

    Private Sub txtItem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItem.LostFocus

        txtItem.Visible = False

        ' The edited cell is found again from the selected item's record number, so the edit goes
        ' to the right dtData row even in search mode.
        Dim IntViewIndex As Integer = ListView1.SelectedIndices.Item(0)
        Dim strColName As String

        Dim intItemID As Integer = ListView1.Items(IntViewIndex).SubItems(ListView1.Columns.Count - 1).Text
        Dim intItemLoc As Integer = DataHandling.FindIndex(dtData, intItemID)

        Try
            ' Empty text stores DBNull. A value the column cannot take is refused, and the lists
            ' below keep the stored value.
            dtData.Rows(intItemLoc).Item(Me.lbxItem.SelectedIndex) = IIf(txtItem.Text = "", DBNull.Value, txtItem.Text)
        Catch
            Messages.Msg("inputted value is not valid for this field!", "W", "")
            Exit Sub
        End Try

        lbxItem.Items.Item(lbxItem.SelectedIndex) = txtItem.Text

        ' Strips the trailing " : " added in ShowItem, e.g. "Title : " gives "Title".
        strColName = Mid(lbxItemCol.Items.Item(lbxItem.SelectedIndex).ToString, 1, Len(Me.lbxItemCol.Items.Item(lbxItem.SelectedIndex).ToString) - 3)

        ' Hidden image and link columns have no ListView column to update. An emptied value shows
        ' as "-", as a null cell does at load.
        If UCase(strColName) = UCase(AppSettings.Environment.ImageColumnMatch) And Not CBool(AppSettings.Environment.ShowImageColumn) Or UCase(strColName) = UCase(AppSettings.Environment.LinkColumnMatch) And Not CBool(AppSettings.Environment.ShowLinkColumn) Then
            'don't update row if column not being displayed.
        Else
            ListView1.Items.Item(ListView1.SelectedIndices.Item(0)).SubItems.Item(DataHandling.FindColIndex(ListView1, lbxItemCol.Items.Item(lbxItem.SelectedIndex).ToString)).Text = IIf(txtItem.Text = "", "-", txtItem.Text)
        End If

        lblItem.Text = ListView1.Items(ListView1.SelectedIndices.Item(0)).SubItems(0).Text

        ' When the image column is edited, both image lists are reloaded from the new file name,
        ' falling back to the embedded bitmap if it cannot be opened.
        If UCase(Mid(lbxItemCol.Items.Item(lbxItem.SelectedIndex).ToString, 1, Len(Me.lbxItemCol.Items.Item(lbxItem.SelectedIndex).ToString) - 3)) = UCase(AppSettings.Environment.ImageColumnMatch) Then

            Try
                imageListLarge.Images.Item(intItemID) = Drawing.Image.FromFile(Replace(GetImagePath() & "\" & txtItem.Text, "\", IO.Path.DirectorySeparatorChar))
                imageListSmall.Images.Item(intItemID) = Drawing.Image.FromFile(Replace(GetImagePath() & "\" & txtItem.Text, "\", IO.Path.DirectorySeparatorChar))
            Catch
                imageListLarge.Images.Item(intItemID) = oBitmap
                imageListSmall.Images.Item(intItemID) = oBitmap
            End Try

            pbxItem.Image = imageListLarge.Images.Item(intItemID)

        End If

        ' The link label is re-evaluated after every edit, since the edit may have changed or
        ' emptied the link column.
        If IntWeblinkCol > -1 Then
            If dtData.Rows(intItemLoc).Item(IntWeblinkCol) IsNot DBNull.Value Then
                If UCase(Mid(dtData.Rows(intItemLoc).Item(IntWeblinkCol), 1, 4)) = "HTTP" Then
                    lnkWeblink.Visible = True
                    gvCurrentWebLink = dtData.Rows(intItemLoc).Item(IntWeblinkCol)
                Else
                    lnkWeblink.Visible = False
                End If
            Else
                lnkWeblink.Visible = False
            End If
        Else
            lnkWeblink.Visible = False
        End If


        ' Edited text can change group keys, so the tables are rebuilt before regrouping.
        CreateGroups()
        SetGroups(IntGroupColumn)

    End Sub

    Private Sub lnkWeblink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWeblink.LinkClicked

        Try
            ' Failures to open the link are ignored.
            Process.Start(gvCurrentWebLink)
        Catch
        End Try

    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles xbSave.Clicked, muiSave.Click

        Dim result As Boolean

        result = SaveData()
        ' Runs after SaveData has released its Excel objects, so any leftover COM wrappers are
        ' finalised.
        GC.Collect()
        GC.WaitForPendingFinalizers()

        If result = True Then
            Messages.AfterUpdate("")
        End If


    End Sub

    ''' <summary>
    ''' Writes every column except the last one to a new workbook, moves the current file aside,
    ''' then saves the workbook at the original path. This order matters because the new file reuses
    ''' the path the old file held. Returns False when nothing is saved, including when BeforeUpdate
    ''' declines.
    ''' </summary>
    Private Function SaveData() As Boolean

        Dim strDataName As String
        Dim oExcel As Object
        Dim oBooks As Object
        Dim oSheet As Object
        Dim oBook As Object
        Dim oSheetstr As String

        Dim strColhold As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ" 'parsing range string for excel cell addressing. max 26 columns.
        Dim intItemLine As Integer

        Dim strItems As Object(,)

        Dim fileDate As String
        Dim dataFolder As String

        If dtData Is Nothing Then
            Messages.Msg("No data available to save.", "W", "")
        Else

            If dtData.Rows.Count > 0 Then

                If Messages.BeforeUpdate("") Then

                    oExcel = CreateObject("Excel.Application")
                    oBooks = oExcel.Workbooks
                    oBook = oBooks.Add

                    oSheet = oBook.Worksheets(1)

                    Try

                        ' The header range ends at the letter for Columns.Count - 1. Example: 5
                        ' columns give Mid(..., 4, 1) = "D", so A1:D1 holds the 4 written names.
                        oSheetstr = "A1:" & Mid(strColhold, dtData.Columns.Count - 1, 1) & "1"

                        Dim Item(dtData.Columns.Count - 2) As Object

                        For intLoop As Integer = 0 To dtData.Columns.Count - 2

                            Item(intLoop) = dtData.Columns.Item(intLoop).ColumnName

                        Next intLoop

                        oSheet.Range(oSheetstr).Value = Item

                        ' Rows are copied into a 2-D array and written to the sheet in one Range
                        ' assignment, starting at A2, rather than cell by cell.
                        ReDim strItems(dtData.Rows.Count - 1, dtData.Columns.Count - 2)

                        intItemLine = 0

                        For intLoop As Integer = 0 To dtData.Rows.Count - 1
                            For intLoop2 As Integer = 0 To dtData.Columns.Count - 2
                                strItems(intLoop, intLoop2) = dtData.Rows(intLoop).Item(intLoop2)
                            Next intLoop2
                        Next intLoop

                        oSheet.Range("A2").Resize(dtData.Rows.Count, dtData.Columns.Count - 1).Value = strItems


                        strDataName = Functions.ExtractFileName(GetDataPath, False)
                        dataFolder = Functions.ExtractPathName(GetDataPath)
                        fileDate = Functions.GenerateFileName() & ".xls"

                        ' The old file is either moved to the backup folder or renamed in place,
                        ' with a name built from GenerateFileName added to its name.
                        If AppSettings.Environment.MoveSheetOnBackup Then
                            System.IO.File.Move(GetDataPath, AppSettings.Environment.BackupFolder & "\" & strDataName & fileDate)
                        Else
                            Rename(GetDataPath, dataFolder & strDataName & fileDate)
                        End If

                        oBook.SaveAs(GetDataPath)

                        Return True

                    Catch ex As Exception

                        Messages.Msg("An error has occured while saving data.", "E", ex.Message)

                        Return False

                    Finally

                        ' The workbook was already saved by SaveAs; closing without saving also
                        ' runs after an error. Quit shuts Excel down once the COM objects are
                        ' released.
                        oBook.Close(False)

                        'excel COM cleanup
                        ReleaseCOM(oSheet)
                        ReleaseCOM(oBook)
                        ReleaseCOM(oBooks)
                        oExcel.Quit()

                        oBooks = Nothing
                        oBook = Nothing
                        oSheet = Nothing
                        oExcel = Nothing

                    End Try

                End If

            Else
                Messages.Msg("No data available to save.", "W", "")
            End If
        End If

    End Function

    Private Sub ReleaseCOM(ByVal o As Object)

        Try
            Runtime.InteropServices.Marshal.ReleaseComObject(o)
        Catch
        Finally
            ' This clears only the local copy; SaveData sets its own variables to Nothing
            ' afterwards.
            o = Nothing
        End Try

    End Sub

    Private Sub xbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbDelete.Clicked, muiDelete.Click

        If dtData Is Nothing Then
            Messages.Msg("No data available to delete.", "W", "")
        Else
            If dtData.Rows.Count > 0 Then

                ' Deleting needs a record open in the item panel, which ShowItem opens on
                ' double-click.
                If pnlItem.Visible Then
                    ListViewTools.DeleteRecord(ListView1, dtData, dtSearch)

                    CreateGroups()
                    SetGroups(IntGroupColumn)

                    PanelControl(0)
                    Statistics()

                Else
                    Messages.Msg("No data selected to delete. Double click record to select item for deletion.", "W", "")
                End If

            Else
                Messages.Msg("No data available to delete.", "W", "")
            End If

        End If

    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles xbAdd.Clicked, muiAdd.Click

        Dim intindex As Integer = -1

        If dtData Is Nothing Then
            Messages.Msg("No sheet available to add to.", "W", "")
        Else

            If dtData.Rows.Count > 0 Then

                ' AddRecord returns the new item's index, which is then selected and opened for
                ' editing.
                intindex = ListViewTools.AddRecord(ListView1, dtData, IntIndexCount, imageListLarge, imageListSmall)

                CreateGroups()
                SetGroups(IntGroupColumn)

                ListView1.Focus()

                ListView1.Items(intindex).Selected = True
                ShowItem(intindex)

                Statistics()

            Else
                Messages.Msg("No sheet available to add to.", "W", "")
            End If

        End If

    End Sub

    Private Sub xbfull_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles xbFull.Clicked, muiFull.Click

        NormalView()

    End Sub

    ''' <summary>
    ''' Leaves search mode: clearing dtSearch switches Statistics back to Normal, and the list is
    ''' refilled from dtData while keeping the columns and images.
    ''' </summary>
    Private Sub NormalView()

        dtSearch.Rows.Clear()
        PanelControl(1)
        ButtonControl("111101111")
        ListViewTools.RefreshList(ListView1, True)
        UpdateList(dtData, False, True)
        PanelControl(0)

    End Sub

    Private Sub xbSearch_clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles xbSearch.Clicked, muiSearch.Click

        If dtData Is Nothing Then
            Messages.Msg("No data available to search.", "W", "")
        Else
            If dtData.Rows.Count > 0 Then
                ' Search mode disables Save and Add but keeps Full List enabled, which is the way
                ' back.
                lblSearchType.Text = "Searching on [" & lbx.Items.Item(lbx.SelectedIndex).ToString & "]"
                PanelControl(3)
                ButtonControl("001111111")
            Else
                Messages.Msg("No data available to search.", "W", "")
            End If
        End If

    End Sub

    Private Sub btnGo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGo.Click

        ' Silver placeholder texts and an empty box count as no criteria.
        If txtSearch.Text = "numeric value" Or txtSearch.Text = "alphanumeric value" Or txtSearch.Text = "date value" Or txtSearch.Text = "" Then
            Messages.Msg("No search criteria entered!", "W", "")
            Exit Sub
        End If

        dtSearch.Rows.Clear()

        Dim drloop As DataRow
        Dim drSearch() As DataRow
        Dim blnFound As Boolean
        Dim strRowSearch As String = ""
        ' Quotes are doubled for the string literal in the filter, and in the like patterns
        ' wildcards and brackets are bracketed so they match themselves. Numbers go in as the value
        ' IsNumeric accepted in txtSearch_Leave, written the way the filter reads it; date criteria
        ' go in unescaped and rely on the IsDate check there.
        Dim strValue As String = Replace(txtSearch.Text, "'", "''")
        ' Example: "O'Brien" becomes "O''Brien", and "50%" becomes "50[%]" in like patterns.
        Dim strLike As String = System.Text.RegularExpressions.Regex.Replace(strValue, "[\[\]*%]", "[$0]")

        ' String options are 0 contains, 1 starts with, 2 ends with and 3 equals. Number and date
        ' options are 0 equals, 1 greater than and 2 less than.
        Select Case DataHandling.ReturnType(dtData.Columns(lbx.SelectedItem).DataType)

            Case 1 'String

                Select Case cboSearch.SelectedIndex

                    Case 0
                        strRowSearch = "[" & lbx.Items.Item(lbx.SelectedIndex).ToString & "] like '%" & strLike & "%'"
                    Case 1
                        strRowSearch = "[" & lbx.Items.Item(lbx.SelectedIndex).ToString & "] like '" & strLike & "%'"
                    Case 2
                        strRowSearch = "[" & lbx.Items.Item(lbx.SelectedIndex).ToString & "] like '%" & strLike & "'"
                    Case 3
                        strRowSearch = "[" & lbx.Items.Item(lbx.SelectedIndex).ToString & "] = '" & strValue & "'"
                End Select

            Case 2 'Integer (Long, Double, Integer)

                Select Case cboSearch.SelectedIndex

                    Case 0
                        strRowSearch = "[" & lbx.Items.Item(lbx.SelectedIndex).ToString & "] = " & Str(CDbl(txtSearch.Text))
                    Case 1
                        strRowSearch = "[" & lbx.Items.Item(lbx.SelectedIndex).ToString & "] > " & Str(CDbl(txtSearch.Text))
                    Case 2
                        strRowSearch = "[" & lbx.Items.Item(lbx.SelectedIndex).ToString & "] < " & Str(CDbl(txtSearch.Text))
                End Select

            Case 3 'Date

                Select Case cboSearch.SelectedIndex

                    Case 0
                        strRowSearch = "[" & lbx.Items.Item(lbx.SelectedIndex).ToString & "] = #" & txtSearch.Text & "#"
                    Case 1
                        strRowSearch = "[" & lbx.Items.Item(lbx.SelectedIndex).ToString & "] > #" & txtSearch.Text & "#"
                    Case 2
                        strRowSearch = "[" & lbx.Items.Item(lbx.SelectedIndex).ToString & "] < #" & txtSearch.Text & "#"
                End Select

        End Select


        ' dtData.CaseSensitive is False, so like and = comparisons on text ignore case.
        drSearch = dtData.Select(strRowSearch)

        blnFound = False

        For Each drloop In drSearch
            blnFound = True
            ' Rows are copied into dtSearch with their last-column numbers, which is what keeps
            ' images and FindIndex lookups matching the full data.
            dtSearch.ImportRow(drloop)
        Next drloop

        If blnFound Then
            PanelControl(1)
            ListViewTools.RefreshList(ListView1, True)
            UpdateList(dtSearch, False, True)
            PanelControl(0)
            ButtonControl("001111111")
        Else
            Messages.Msg("No records found for inputted search criteria!", "I", "")
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Closes the search panel without clearing dtSearch, so results already shown stay on
        ' screen.
        PanelControl(0)
        ButtonControl("111101111")

    End Sub

    Private Sub txtSearch_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.Enter

        txtSearch.ForeColor = Drawing.Color.Black
        ' Entering always clears the box, including a value typed earlier.
        txtSearch.Text = ""

    End Sub

    ''' <summary>
    ''' Silver text marks a placeholder from SearchString; an empty box gets one back, and a typed
    ''' value that fails the column's type check is replaced by one.
    ''' </summary>
    Private Sub txtSearch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.Leave

        If txtSearch.Text = "" Then
            txtSearch.ForeColor = Drawing.Color.Silver
            txtSearch.Text = DataHandling.SearchString(dtData.Columns(lbx.SelectedItem).DataType)
        ElseIf txtSearch.ForeColor = Drawing.Color.Silver Then
            'do nothing
        Else

            Select Case DataHandling.ReturnType(dtData.Columns(lbx.SelectedItem).DataType)

                Case 1 'String
                    'no search check required, nothing to police.
                Case 2 'integer

                    If Not IsNumeric(txtSearch.Text) Then
                        Messages.Msg("inputted criteria is not a numeric value!", "W", "")
                        txtSearch.ForeColor = Drawing.Color.Silver
                        txtSearch.Text = DataHandling.SearchString(dtData.Columns(lbx.SelectedItem).DataType)
                    End If

                Case 3 'date
                    If Not IsDate(txtSearch.Text) Then
                        Messages.Msg("inputted criteria is not a valid date!", "W", "")
                        txtSearch.ForeColor = Drawing.Color.Silver
                        txtSearch.Text = DataHandling.SearchString(dtData.Columns(lbx.SelectedItem).DataType)
                    End If
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Each character of MyType enables one toolbar button and its menu entry, in the order Save,
    ''' Add, Delete, Search, Full List, Settings, Images, Details, Report. A "1" enables and a "0"
    ''' disables, e.g. "001111111" disables only Save and Add.
    ''' </summary>
    Private Sub ButtonControl(ByVal MyType As String)

        xbSave.Enabled = Mid(MyType, 1, 1)
        xbAdd.Enabled = Mid(MyType, 2, 1)
        xbDelete.Enabled = Mid(MyType, 3, 1)
        xbSearch.Enabled = Mid(MyType, 4, 1)
        xbFull.Enabled = Mid(MyType, 5, 1)
        xbSet.Enabled = Mid(MyType, 6, 1)
        xbVimg.Enabled = Mid(MyType, 7, 1)
        xbVdtl.Enabled = Mid(MyType, 8, 1)
        xbRpt.Enabled = Mid(MyType, 9, 1)

        muiSave.Enabled = Mid(MyType, 1, 1)
        muiAdd.Enabled = Mid(MyType, 2, 1)
        muiDelete.Enabled = Mid(MyType, 3, 1)
        muiSearch.Enabled = Mid(MyType, 4, 1)
        muiFull.Enabled = Mid(MyType, 5, 1)
        muiSet.Enabled = Mid(MyType, 6, 1)
        muiViewImages.Enabled = Mid(MyType, 7, 1)
        muiViewDetails.Enabled = Mid(MyType, 8, 1)
        muiReport.Enabled = Mid(MyType, 9, 1)

    End Sub

    Private Sub PanelControl(ByVal MyPanel As Integer, Optional ByVal myBar As Boolean = False)

        'pnl 0 = control pbx and sets view to normal listview
        'pnl 1 = control pbx and sets view loading panel
        'pnl 2 = control pbx and sets view to item panel
        'pnl 3 = control pbx and sets view to search panel

        Select Case MyPanel

            Case 0
                pnlItem.Visible = False
                pnlSearch.Visible = False
                pnlLoad.Visible = False
                ListView1.Visible = True
                ListView1.BringToFront()

            Case 1
                pnlItem.Visible = False
                pnlSearch.Visible = False
                ListView1.Visible = False
                pnlLoad.Visible = True
                pnlLoad.BringToFront()

            Case 2
                pnlLoad.Visible = False
                pnlSearch.Visible = False
                ListView1.Visible = False
                pnlItem.Visible = True
                pnlItem.BringToFront()

            ' The search panel sits over the list, which stays visible under it.
            Case 3
                pnlSearch.Visible = True
                pnlLoad.Visible = False
                ListView1.Visible = True
                Panel1.SendToBack()
                pnlSearch.BringToFront()

        End Select

        ' The progress bar is hidden by every call that does not ask for it.
        If myBar = True Then
            pbr.Visible = True
        Else
            pbr.Visible = False
        End If

    End Sub

    Private Sub xbVdtl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbVdtl.Clicked, muiViewDetails.Click

        ' Tooltips are only built in icon view, so the always-show flag is dropped here.
        tol.ShowAlways = False
        muiViewDetails.Checked = True
        muiViewImages.Checked = False
        strLastView = View.Details
        ListView1.View = strLastView

    End Sub

    Private Sub xbVimg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbVimg.Clicked, muiViewImages.Click

        muiViewDetails.Checked = False
        muiViewImages.Checked = True
        strLastView = View.LargeIcon
        ListView1.View = View.LargeIcon

    End Sub

    Private Sub xbSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xbSet.Clicked, muiSet.Click

        Dim frmLoadSettings As New FrmSettings

        frmLoadSettings.ShowDialog()
        ' Settings can change names, sizes and colours, so the statistics line and the colours are
        ' refreshed after the dialog.
        Statistics()
        AppSettings.ColourMe()

    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muiClose.Click, xbExit.Clicked

        CloseOff()

    End Sub

    Private Sub Statistics()

        ' dtSearch is Nothing until a collection has loaded.
        If dtSearch IsNot Nothing Then

            ' Search mode is whenever dtSearch holds rows, and the count shown comes from that
            ' table.
            lblStatistics.Text = "Current Mode : " & IIf(dtSearch.Rows.Count = 0, "Normal", "Search") & " - Viewing " & CStr(IIf(dtSearch.Rows.Count = 0, dtData.Rows.Count, dtSearch.Rows.Count)) & " Records."
            If dtSearch.Rows.Count > 0 Then lblStatistics.Text &= " [click the 'Full List' button to exit search mode]"

            lblLoadType.Text = "Connection Type : Microsoft Excel " & AppSettings.ApplicationData.ConnectionType

        End If

    End Sub

    Private Sub btnLoadCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadCancel.Click

        pnlLoadCol.Visible = False

    End Sub

    Private Sub btnLoadOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadOk.Click

        pnlLoadCol.Visible = False

        Dim strLoader As String = GetDataPath()

        If strLoader = "" Or System.IO.File.Exists(strLoader) = False Then
            Messages.Msg("No data file found for selected collection. Check collection settings.", "W", "")
            Exit Sub
        End If

        dtData = Nothing
        dtSearch = Nothing

        lblStatistics.Text = ""
        lblSetSize.Text = ""
        lblColName.Text = cboCollection.Text

        gvCurrentLoad = cboCollection.Text
        ' This connection is replaced inside the Try by one whose provider matches the connection
        ' type setting.
        Dim OleDbConnection As New OleDb.OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0; data source='" & strLoader & " '; Extended Properties=Excel 8.0;")

        If Not dtData Is Nothing Then
            dtData.Rows.Clear()
        Else
            dtData = New DataTable
        End If

        ' The loading panel is shown with its bar, and DoEvents lets it paint before the blocking
        ' read.
        pbr.Value = 0
        PanelControl(1, True)
        Application.DoEvents()

        ' Columns, items and groups are cleared here because UpdateList adds columns without
        ' removing old ones. Sorting is turned off while the list fills.
        ListView1.View = View.Details
        ListView1.Sorting = SortOrder.None
        ListView1.Items.Clear()
        ListView1.Columns.Clear()
        ListView1.Groups.Clear()

        Try

            ' ConnectionType "2007" uses the ACE provider; any other value uses Jet.
            If AppSettings.ApplicationData.ConnectionType = "2007" Then
                OleDbConnection = New OleDb.OleDbConnection("provider=Microsoft.ACE.OLEDB.12.0; data source='" & strLoader & " '; Extended Properties=Excel 8.0;")
            Else
                OleDbConnection = New OleDb.OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0; data source='" & strLoader & " '; Extended Properties=Excel 8.0;")
            End If
            ' Only the sheet named sheet1 is read. Fill opens and closes the connection itself.
            Dim OleDbDataAdapter1 As New OleDb.OleDbDataAdapter("select * from [sheet1$]", OleDbConnection)
            OleDbDataAdapter1.Fill(dtData)
            dtData.CaseSensitive = False

            ' Runs before the clone so dtSearch has the same columns as dtData.
            DataHandling.AddIndex()

            dtSearch = dtData.Clone
            ' Sized to the exact number of steps UpdateList takes, counting the start value of 2.
            pbr.Maximum = (dtData.Rows.Count * 2) + 5

            pbr.Value = 2
            UpdateList(dtData)
            ButtonControl("111101111")
            OleDbConnection.Close()


        Catch ex2 As InvalidOperationException

            OleDbConnection.Close()
            Messages.Msg("Connection could not be established. Check that Connection Type is set to correct Office version.", "E", ex2.Message)

        Catch ex As DataException

            OleDbConnection.Close()
            Messages.Msg("Connection could not be established. Check that Connection Type is set to correct Office version.", "E", ex.Message)

        Catch ex As IO.FileNotFoundException

            OleDbConnection.Close()
            Messages.Msg("No data file found at this current location. Check data location settings.", "E", ex.Message)

        Catch ex As IO.IOException

            OleDbConnection.Close()
            Messages.Msg("An error has been encountered while retrieving data. Check data location settings.", "E", ex.Message)

        Catch ex As Exception

            OleDbConnection.Close()
            Messages.Msg("An error has occured on loading data : ", "E", ex.Message)

        Finally

            ' Whether the load worked or failed, the list panel is shown again and the progress
            ' bar hidden.
            PanelControl(0)

        End Try


    End Sub

    Private Sub xbRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles xbRpt.Clicked, muiReport.Click

        Dim frmRpt As New FrmRptWiz

        frmRpt.BackColor = gvBackColour

        frmRpt.ShowDialog()

    End Sub

    Private Sub AboutGarviNorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muiAbout.Click

        Dim frmAboutBox As New frmAbout

        frmAboutBox.BackColor = gvBackColour

        frmAboutBox.ShowDialog()

    End Sub

    Private Sub muiVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muiVersion.Click

        Dim frmUpDet As New frmVersion

        frmUpDet.BackColor = gvBackColour

        frmUpDet.ShowDialog()

    End Sub

    Private Sub muiBug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muiBug.Click

        Dim strSubject As String = "Bug Report [" & AppSettings.ApplicationData.VersionNo & " " & gvNetVersion & "]"
        ' The subject carries the application and runtime versions; the mail link is handed to the
        ' system's default handler.
        Process.Start("mailto:contact@vendor.example?subject=" & strSubject & "&body=Kindly enter a brief description of the error encountered.")

    End Sub

    Private Sub muiUsage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muiUsage.Click

        Process.Start("http://www.vendor.example/features.html")

    End Sub

    Private Sub ListView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove

        ' Tooltips are built only in icon view and only when the setting is on.
        If AppSettings.Environment.ToolTip = True And muiViewDetails.Checked = False Then

            Dim lsvItem As Windows.Forms.ListViewItem
            Dim intItemIndex As Integer
            Dim intLoop As Integer
            Dim strToolTip As String = ""

            lsvItem = ListView1.GetItemAt(e.X, e.Y)

            If lsvItem IsNot Nothing Then

                ' gvToolTip holds the index of the item last described, so the text is rebuilt
                ' only when the pointer moves to a different item.
                If lsvItem.Index <> gvToolTip Then

                    gvToolTip = lsvItem.Index
                    ' The record number comes from the item's last subitem, as in ShowItem.
                    intItemIndex = ListView1.Items(gvToolTip).SubItems(ListView1.Items(gvToolTip).SubItems.Count - 1).Text

                    strToolTip = ""

                    For intLoop = 0 To dtData.Columns.Count - 1
                        strToolTip &= dtData.Columns.Item(intLoop).ColumnName & " : "
                        strToolTip = strToolTip & dtData.Rows(DataHandling.FindIndex(dtData, intItemIndex)).Item(intLoop) & Chr(13)
                    Next intLoop

                    tol.ShowAlways = True
                    tol.SetToolTip(ListView1, strToolTip)

                End If

            Else 'no item so do nothing.
                ' Moving off every item clears the tooltip and resets the cache to -1, so the same
                ' item shows its tooltip again on return.
                tol.ShowAlways = False
                strToolTip = ""
                tol.SetToolTip(ListView1, strToolTip)
                gvToolTip = -1
            End If
        End If

    End Sub

    Private Sub muiUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muiUpdate.Click

        lblLoad.Text = "Checking for updates..."
        pnlLoad.Visible = True
        pnlLoad.BringToFront()

        ' DoEvents lets the panel paint before CheckUpdate runs on this thread.
        Application.DoEvents()

        AppSettings.CheckUpdate()

        pnlLoad.Visible = False
        pnlLoad.SendToBack()

        ' Restores the text that the loading panel shows during a collection load.
        lblLoad.Text = "Loading..."

    End Sub

End Class
