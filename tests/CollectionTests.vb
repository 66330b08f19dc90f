''' <summary>
''' Drives the main window end to end against a small movies workbook. Each test runs its body
''' through OnUi on a thread of its own, starts the program with its shared state reset, usually
''' loads the collection that WriteMovies writes, then acts through buttons, menu items or events
''' sent with Raise. Message boxes take the next entry of Answers, or their last button when the
''' queue is empty, and their texts gather in Seen, so checks on Seen follow the order the prompts
''' appeared in. Groups renders the list as header=titles, with the titles sorted inside each group,
''' and most expectations are written in that form.
''' </summary>
Public Class CollectionTests

    <Fact>
    Public Sub LoadListsRecordsGroupedByFirstLetterWithColumnsStatusAndOperators()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 ' With no column chosen, records group by the first letter of the first column,
                 ' so Alien and Amadeus share A.
                 Assert.Equal("A=Alien+Amadeus,B=Brazil,C=Casablanca", Groups(f))
                 ' The column list leaves out Image Name and Weblink, although the sheet has them,
                 ' and ends with a Record Id that the workbook lacks.
                 Assert.Equal({"Title", "Year", "Released", "Genre", "Record Id"}, f.lbx.Items.Cast(Of String))
                 ' Fill infers these types: every Year cell is an unformatted number, so Double,
                 ' and every Released cell carries the dd-mmm-yyyy date format, so Date.
                 Assert.Equal({GetType(String), GetType(Double), GetType(Date)}, {dtData.Columns(0).DataType, dtData.Columns(1).DataType, dtData.Columns(2).DataType})
                 Assert.StartsWith("Current Mode : Normal - Viewing 4 Records.", f.lblStatistics.Text)
                 Assert.Equal("Connection Type : Microsoft Excel 2003", f.lblLoadType.Text)
                 Assert.Equal({"Contains", "Starts With", "Ends With", "Equal To"}, f.cboSearch.Items.Cast(Of String))
                 ' Index 1 is Year, a Double column, so a click swaps in the numeric operators and
                 ' the numeric hint.
                 f.lbx.SelectedIndex = 1
                 Raise(f.lbx, "Click", EventArgs.Empty)
                 Assert.Equal({"Equal To", "Greater Than", "Less Than"}, f.cboSearch.Items.Cast(Of String))
                 Assert.Equal("numeric value", f.txtSearch.Text)
                 f.lbx.SelectedIndex = 2
                 Raise(f.lbx, "Click", EventArgs.Empty)
                 Assert.Equal("date value", f.txtSearch.Text)
                 ' And evaluates all three operands, so each button state is checked.
                 Assert.True(f.xbSave.Enabled And f.xbRpt.Enabled And Not f.xbFull.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub LoadOfAMissingDataFileWarnsAndLoadsNothing()
        OnUi(Sub()
                 WriteMovies()
                 ' The pictures stay but the workbook goes, so the load finds no data file.
                 File.Delete(Folder & "data/movies/movies.xls")
                 Dim f = StartClean()
                 f.muiLoad.PerformClick()
                 f.btnLoadOk.PerformClick()
                 Assert.Equal({"No data file found for selected collection. Check collection settings."}, Seen)
                 Assert.Empty(f.ListView1.Items)
                 Assert.False(f.xbSave.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub ABlankFirstSlotLeavesEachListedCollectionOnItsOwnSlot()
        OnUi(Sub()
                 WriteMovies()
                 Dim f = StartClean()
                 ' Slot 2 gets slot 1's path and image folder at 64 x 48, then slot 1 is blanked,
                 ' so the movies can only load through slot 2.
                 AppSettings.Data.DataPath2 = AppSettings.Data.DataPath1
                 AppSettings.Data.ImageFolder2 = AppSettings.Data.ImageFolder1
                 AppSettings.Data.ImageWidth2 = 64
                 AppSettings.Data.ImageHeight2 = 48
                 AppSettings.Data.CollectionName1 = ""
                 AppSettings.Data.DataPath1 = ""
                 f.LoadCollections()
                 f.muiLoad.PerformClick()
                 f.btnLoadOk.PerformClick()
                 Assert.Equal("A=Alien+Amadeus,B=Brazil,C=Casablanca", Groups(f))
                 ' The expected name is the one slot 2 holds on a clean start, and both sizes read
                 ' 64 x 48 because slot 2 was set to match the written bitmaps.
                 Assert.Equal({"national geographic", "Set Image Size : 64 x 48 - Loaded Image Size : 64 x 48"}, {f.lblColName.Text, f.lblSetSize.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub PicturesComeFromTheImageFolderWithTheFallbackForAMissingOne()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 ' Reads pixel (40, 40) of the list image shown for a title.
                 Dim colour = Function(title As String) CType(imageListLarge.Images(Item(f, title).ImageIndex), Bitmap).GetPixel(40, 40).ToArgb()
                 Assert.Equal(Color.Red.ToArgb(), colour("Alien"))
                 Assert.Equal(Color.Blue.ToArgb(), colour("Brazil"))
                 ' Amadeus names amadeus.png, which WriteMovies never writes, so the fallback
                 ' picture, white here, shows instead.
                 Assert.Equal(Color.White.ToArgb(), colour("Amadeus"))
                 ' The default set size of 80 x 80 differs from the loaded 64 x 48. The one
                 ' message reporting it is answered with its last button, because Answers is
                 ' empty.
                 Assert.Equal("Set Image Size : 80 x 80 - Loaded Image Size : 64 x 48", f.lblSetSize.Text)
                 Assert.Contains("Loaded Image Size : 64 x 48", Seen.Single())
                 ShowRecord(f, "Brazil")
                 ' In the record view the picture keeps its own 64 x 48 size.
                 Assert.Equal(New Size(64, 48), f.pbxItem.Image.Size)
                 Assert.Equal(Color.Blue.ToArgb(), CType(f.pbxItem.Image, Bitmap).GetPixel(1, 1).ToArgb())
             End Sub)
    End Sub

    <Fact>
    Public Sub RecalibrateStoresTheLoadedImageSize()
        OnUi(Sub()
                 ' Yes answers the size message, so slot 1 takes the loaded size.
                 Answers.Enqueue("Yes")
                 LoadMovies()
                 Assert.Equal({64, 48}, {AppSettings.Data.ImageWidth1, AppSettings.Data.ImageHeight1})
                 Assert.Equal("Image Size Settings have been recalibrated. Reload collection to view change.", Seen.Last())
             End Sub)
    End Sub

    <Fact>
    Public Sub ImagesAndDetailsViewsSwitchTheListAndTheMenuChecks()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 f.xbVdtl.btn.PerformClick()
                 Assert.Equal(View.Details, f.ListView1.View)
                 Assert.True(f.muiViewDetails.Checked And Not f.muiViewImages.Checked)
                 f.muiViewImages.PerformClick()
                 Assert.Equal(View.LargeIcon, f.ListView1.View)
                 Assert.True(f.muiViewImages.Checked And Not f.muiViewDetails.Checked)
             End Sub)
    End Sub

    ''' <summary>
    ''' Index 3 is Genre. A second click on it reverses the group order, and a click on column 0
    ''' goes back to title letters and selects the first entry.
    ''' </summary>
    <Fact>
    Public Sub GroupingByAColumnAndAgainFlipsTheOrder()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 f.lbx.SelectedIndex = 3
                 Raise(f.lbx, "Click", EventArgs.Empty)
                 Assert.Equal("Comedy=Brazil,Drama=Amadeus+Casablanca,Horror=Alien", Groups(f))
                 Raise(f.lbx, "Click", EventArgs.Empty)
                 Assert.Equal("Horror=Alien,Drama=Amadeus+Casablanca,Comedy=Brazil", Groups(f))
                 Raise(f.ListView1, "ColumnClick", New ColumnClickEventArgs(0))
                 Assert.Equal("A=Alien+Amadeus,B=Brazil,C=Casablanca", Groups(f))
                 Assert.Equal(0, f.lbx.SelectedIndex)
                 f.lbx.SelectedIndex = 3
                 Raise(f.lbx, "Click", EventArgs.Empty)
                 ' Replaces the data file with just Title and Year while Genre is still chosen, so
                 ' the reload has to fall back to first letters.
                 WriteSheet(AppSettings.Data.DataPath1, {New Object() {"Title", "Year"}, New Object() {"Zulu", 1990}, New Object() {"Alien", 1979}})
                 f.muiLoad.PerformClick()
                 f.btnLoadOk.PerformClick()
                 Assert.Equal("A=Alien,Z=Zulu", Groups(f))
             End Sub)
    End Sub

    <Fact>
    Public Sub RecordViewShowsEveryFieldAndTheWebLinkAndBackReturns()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 ShowRecord(f, "Alien")
                 Assert.True(f.pnlItem.Visible)
                 Assert.Equal("Alien", f.lblItem.Text)
                 ' The record view lists all six sheet columns in sheet order, plus Record Id.
                 Assert.Equal({"Title : ", "Year : ", "Released : ", "Genre : ", "Image Name : ", "Weblink : ", "Record Id : "}, f.lbxItemCol.Items.Cast(Of String))
                 Assert.Equal("alien.png", f.lbxItem.Items(4))
                 Assert.True(f.lnkWeblink.Visible)
                 ' Brazil's weblink is the text none, and then no link is shown.
                 Assert.Equal("http://example.org/alien", gvCurrentWebLink)
                 f.btnItemClose.PerformClick()
                 Assert.True(f.ListView1.Visible And Not f.pnlItem.Visible)
                 ShowRecord(f, "Brazil")
                 Assert.False(f.lnkWeblink.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub EditingAFieldUpdatesTableListGroupsAndPictureButNotTheRecordId()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 ShowRecord(f, "Alien")
                 ' Editing the title writes through to dtData at once and regroups the list.
                 EditField(f, 0, "Zulu")
                 Assert.Equal("Zulu", dtData.Rows(0)("Title"))
                 Assert.Equal("Zulu", f.lblItem.Text)
                 Assert.Equal("A=Amadeus,B=Brazil,C=Casablanca,Z=Zulu", Groups(f))
                 ' The Year column is Double, so non-numeric text is refused and 1979 stays
                 ' unchanged in the table and in the view.
                 EditField(f, 1, "abc")
                 Assert.Equal("inputted value is not valid for this field!", Seen.Last())
                 Assert.Equal({1979.0, 1979.0}, {dtData.Rows(0)("Year"), f.lbxItem.Items(1)})
                 ' An empty entry stores DBNull, which lists as "-" and forms its own group.
                 EditField(f, 0, "")
                 Assert.Equal(DBNull.Value, dtData.Rows(0)("Title"))
                 Assert.Equal("-=-,A=Amadeus,B=Brazil,C=Casablanca", Groups(f))
                 ' Index 4 is Image Name. Pointing it at brazil.png reloads both the record
                 ' picture and the list image, now under "-".
                 EditField(f, 4, "brazil.png")
                 Assert.Equal(Color.Blue.ToArgb(), CType(f.pbxItem.Image, Bitmap).GetPixel(40, 40).ToArgb())
                 Assert.Equal(Color.Blue.ToArgb(), CType(imageListLarge.Images(Item(f, "-").ImageIndex), Bitmap).GetPixel(40, 40).ToArgb())
                 ' Index 6 is Record Id. A double-click on it gives the refusal text, as the
                 ' program words it, and no edit box.
                 f.lbxItem.SelectedIndex = 6
                 Raise(f.lbxItem, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 10, 10, 0))
                 Assert.Equal("Record Identification value count be modified!", Seen.Last())
                 Assert.False(f.txtItem.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub AddShowsANewRecordWithDefaultValuesAtOnce()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 ' Year comes out as 0.0 because the column is Double. The new record opens
                 ' straight away and the count rises to 5.
                 f.xbAdd.btn.PerformClick()
                 Assert.Equal(5, dtData.Rows.Count)
                 Assert.Equal({"New5", 0.0, "-"}, {dtData.Rows(4)("Title"), dtData.Rows(4)("Year"), dtData.Rows(4)("Genre")})
                 Assert.True(f.pnlItem.Visible)
                 Assert.Equal("New5", f.lblItem.Text)
                 Assert.Equal("A=Alien+Amadeus,B=Brazil,C=Casablanca,N=New5", Groups(f))
                 Assert.StartsWith("Current Mode : Normal - Viewing 5 Records.", f.lblStatistics.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheShownRecordAfterConfirming()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 ShowRecord(f, "Brazil")
                 ' No answer is queued, so the prompt gets its last button and nothing is deleted.
                 f.xbDelete.btn.PerformClick()
                 Assert.Equal(4, dtData.Rows.Count)
                 ShowRecord(f, "Brazil")
                 Answers.Enqueue("Yes")
                 f.muiDelete.PerformClick()
                 ' Skip(2) drops the load's size message and the first, declined prompt.
                 Assert.Equal({"You are about to delete this record!" & vbCr & "Ok to continue? " & vbCr, "Record has been deleted successfully!" & vbCr}, Seen.Skip(2))
                 Assert.Equal(3, dtData.Rows.Count)
                 Assert.Equal("A=Alien+Amadeus,C=Casablanca", Groups(f))
                 Assert.True(f.ListView1.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub HoveringARecordInImageViewTipsAllItsFields()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 f.ListView1.View = View.LargeIcon
                 ' Moves over the lower right corner first, away from Casablanca's centre, so the
                 ' next move arrives on that item afresh.
                 Raise(f.ListView1, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, f.ListView1.Width - 5, f.ListView1.Height - 5, 0))
                 Dim bounds = Item(f, "Casablanca").Bounds
                 Raise(f.ListView1, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, bounds.X + bounds.Width \ 2, bounds.Y + bounds.Height \ 2, 0))
                 Dim tip = f.tol.GetToolTip(f.ListView1)
                 Assert.StartsWith("Title : Casablanca" & vbCr & "Year : 1942" & vbCr, tip)
                 Assert.Contains("Genre : Drama" & vbCr, tip)
                 ShowRecord(f, "Alien")
                 Answers.Enqueue("Yes")
                 ' After Alien is deleted the items shift, and hovering must still find
                 ' Casablanca's own fields.
                 f.xbDelete.btn.PerformClick()
                 Raise(f.ListView1, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, f.ListView1.Width - 5, f.ListView1.Height - 5, 0))
                 bounds = Item(f, "Casablanca").Bounds
                 Raise(f.ListView1, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, bounds.X + bounds.Width \ 2, bounds.Y + bounds.Height \ 2, 0))
                 Assert.StartsWith("Title : Casablanca" & vbCr, f.tol.GetToolTip(f.ListView1))
             End Sub)
    End Sub

    <Fact>
    Public Sub SaveBacksUpTheOldFileAndWritesTheChangesThatReloadWithTheirTypes()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 ShowRecord(f, "Alien")
                 EditField(f, 0, "Zulu")
                 f.xbAdd.btn.PerformClick()
                 Answers.Enqueue("Yes")
                 f.xbSave.btn.PerformClick()
                 Assert.Equal("Save has been performed successfully!" & vbCr, Seen.Last())
                 ' Save copies the old file into the backup folder under a name that starts with
                 ' movies20.
                 Assert.Single(Directory.GetFiles(Folder & "backup", "movies20*.xls"))
                 f.muiLoad.PerformClick()
                 f.btnLoadOk.PerformClick()
                 Assert.Equal("A=Amadeus,B=Brazil,C=Casablanca,N=New5,Z=Zulu", Groups(f))
                 ' The saved workbook keeps numbers numeric and dates date-formatted, so the
                 ' reload infers the same types and the same Released value.
                 Assert.Equal({GetType(String), GetType(Double), GetType(Date)}, {dtData.Columns(0).DataType, dtData.Columns(1).DataType, dtData.Columns(2).DataType})
                 Assert.Equal(#9/19/1984#, dtData.Select("Title = 'Amadeus'")(0)("Released"))
                 ' With MoveSheetOnBackup off, the backup is made beside the data file in
                 ' data/movies and movies.xls stays where it was.
                 AppSettings.Environment.MoveSheetOnBackup = False
                 Answers.Enqueue("Yes")
                 f.muiSave.PerformClick()
                 Assert.Single(Directory.GetFiles(Folder & "data/movies", "movies20*.xls"))
                 Assert.True(File.Exists(Folder & "data/movies/movies.xls"))
             End Sub)
    End Sub

End Class
