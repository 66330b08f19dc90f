Imports System.Reflection

''' <summary>
''' Builds reports through the wizard from the loaded movies and checks the grouped table, each
''' export format, and preview and printing.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' Loads the movies and opens the report wizard: Title, Year with the given total (2 SUM,
    ''' 3 AVG) at one decimal, Genre grouped, Title counted when countTitles, then Generate Data.
    ''' </summary>
    Private Shared Function Generate(ByVal total As Integer, Optional ByVal countTitles As Boolean = False) As FrmRptWiz
        LoadMovies()
        Dim w As New FrmRptWiz
        w.Show()
        ' Lets pending window messages run after Show and before the combo boxes are set.
        Application.DoEvents()
        w.cboCol1.SelectedIndex = 1
        If countTitles Then w.cbof1.SelectedIndex = 1
        w.cboCol2.SelectedIndex = 2
        w.cbof2.SelectedIndex = total
        w.cboDecimal.SelectedIndex = 1
        w.cboCol3.SelectedIndex = 4
        w.cbxg3.Checked = True
        w.txtName.Text = "Films"
        ' The generated rows land in dtGrp, and the group column's name is shown in lblStGrp.
        w.Button1.PerformClick()
        Return w
    End Function

    Private Shared Function Rows(ByVal dt As DataTable) As String
        ' Joins the first three columns of each row with | and the rows with " / ", so a subtotal
        ' row with empty Title and Year reads ||Drama [Tot].
        Return String.Join(" / ", dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Take(3))))
    End Function

    ''' <summary>Exports with the export button, answering its Save As dialog with name.</summary>
    Private Shared Sub ExportAs(ByVal w As FrmRptWiz, ByVal name As String)
        ' Reads private FileDialog fields by reflection to reach the Save As dialog's form, file
        ' name box and save button.
        Dim field = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w.SaveFile)
        ' The timer is started before the click because the Save As dialog is modal: the click
        ' does not return until the dialog is answered, while timer ticks still run in the
        ' dialog's message loop.
        Dim answer As New Timer With {.Interval = 50}
        AddHandler answer.Tick, Sub()
                                    Dim dialog = CType(field("form"), Form)
                                    ' Ticks that fire before the dialog is visible do nothing and
                                    ' wait for the next one.
                                    If dialog Is Nothing OrElse Not dialog.Visible Then Return
                                    ' Disposed first, so a later tick cannot type the name and
                                    ' click a second time.
                                    answer.Dispose()
                                    CType(field("fileNameComboBox"), ComboBox).Text = name
                                    CType(field("openSaveButton"), Button).PerformClick()
                                End Sub
        answer.Start()
        w.btnExport.PerformClick()
    End Sub

    <Fact>
    Public Sub GenerateDataGroupsWithSubtotalRowsAndAGrandTotal()
        OnUi(Sub()
                 Dim w = Generate(2)
                 Assert.Equal("Data Generated!", Seen.Last())
                 Assert.Equal("Full List Mode : Data Generated", w.lblProgress.Text)
                 Assert.Equal("Genre", w.lblStGrp.Text)
                 ' Each of the three genres ends with a subtotal row, and the last row is the
                 ' grand total with Year summed: 1985 + 1984 + 1942 + 1979 = 7890.
                 Assert.Equal("Brazil|1985|Comedy / ||Comedy [Tot] / Amadeus|1984|Drama / Casablanca|1942|Drama / ||Drama [Tot] / Alien|1979|Horror / ||Horror [Tot] / |7890|", Rows(w.dtGrp))
                 Assert.Equal({"Films", "movies"}, {frmReport.pReportName, frmReport.pCompanyName})
             End Sub)
    End Sub

    <Fact>
    Public Sub CountAndAverageAreOverTheRecordsNotTheSubtotalRows()
        OnUi(Sub()
                 Dim w = Generate(3, True)
                 ' With titles counted and Year averaged, the grand total counts the 4 records and
                 ' averages 7890 / 4 = 1972.5; counting the three subtotal rows as records would
                 ' change both figures.
                 Assert.Equal("4|1972.5|", Rows(w.dtGrp).Split({" / "}, StringSplitOptions.None).Last())
             End Sub)
    End Sub

    <Fact>
    Public Sub EachExportChoiceWritesTheReportRows()
        OnUi(Sub()
                 Dim w = Generate(2)
                 ' DoExport is private on frmReport, so it is fetched by reflection and invoked on
                 ' the wizard, which must therefore be a frmReport.
                 Dim export = GetType(frmReport).GetMethod("DoExport", BindingFlags.NonPublic Or BindingFlags.Instance)
                 Dim written = Function(choice As Integer) As String
                                   Dim name = Folder & "report" & choice
                                   ' The first argument is the export choice index, and the second
                                   ' is the full output path.
                                   export.Invoke(w, New Object() {choice, name})
                                   Return File.ReadAllText(name)
                               End Function
                 ' As asserted below, choices 0 and 4 both write HTML, 1 writes CSV, 2
                 ' tab-separated text and 3 XML.
                 For Each html In {written(0), written(4)}
                     Assert.StartsWith("<html>", html)
                     Assert.Contains("<tr><td>Casablanca</td><td>1942</td><td>Drama</td>", html)
                     Assert.Contains("<td></td><td></td><td>Drama [Tot]</td>", html)
                 Next
                 w.dtRpt.Rows(3)(0) = "Alien, ""the film"""
                 Dim csv = written(1).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                 Assert.StartsWith("Title,Year,Genre,Column1,", csv(0))
                 ' One header line plus the 7 report rows that the XML export also counts.
                 Assert.Equal(8, csv.Length)
                 Assert.StartsWith("""Alien, """"the film"""""",1979,Horror,", csv(4))
                 Assert.StartsWith("Brazil" & vbTab & "1985" & vbTab & "Comedy" & vbTab, written(2).Split({vbCrLf, vbLf}, StringSplitOptions.None)(1))
                 Dim data As New DataSet
                 data.ReadXml(New StringReader(written(3)))
                 Assert.Equal("ReportData", data.Tables(0).TableName)
                 Assert.Equal(7, data.Tables(0).Rows.Count)
                 w.cboExport.SelectedIndex = 1
                 File.Delete(Folder & "button.csv")
                 ExportAs(w, Folder & "button")
                 Assert.Equal("Data exported successfully!", Seen.Last())
                 ' The file checked is button.csv although the name typed was button, so the CSV
                 ' choice adds the extension.
                 Assert.StartsWith("Title,Year,Genre,", File.ReadAllText(Folder & "button.csv"))
                 ' A directory named folder.csv makes the file write fail, which must come out as
                 ' the error message.
                 Directory.CreateDirectory(Folder & "folder.csv")
                 ExportAs(w, Folder & "folder")
                 Assert.StartsWith("An error has been encountered!", Seen.Last())
             End Sub)
    End Sub

    <Fact>
    Public Sub PreviewAndPrintRenderTheReportOnThePrinter()
        OnUi(Sub()
                 Dim w = Generate(2)
                 Dim pages As Integer = 0
                 Dim lastPage As Boolean = False
                 ' Counts rendered pages and records whether the page just rendered was the last.
                 AddHandler w.doc.PrintPage, Sub(sender, e)
                                                 pages += 1
                                                 lastPage = Not e.HasMorePages
                                             End Sub
                 WhenShown(Of PrintPreviewDialog)(
                     Sub(p)
                         ' The preview gets up to 100 waits of 50 ms, pumping messages each time,
                         ' until the last page is rendered, and is then closed.
                         For i = 1 To 100
                             If lastPage Then Exit For
                             Threading.Thread.Sleep(50)
                             Application.DoEvents()
                         Next
                         p.Close()
                     End Sub)
                 w.btnPreview.PerformClick()
                 Assert.Equal(1, pages)
                 Assert.True(lastPage)
                 ' Printing is checked by a new file appearing in the user's PDF folder, counted
                 ' against the files already there.
                 Dim pdfs = New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "/PDF")
                 Dim before = If(pdfs.Exists, pdfs.GetFiles().Length, 0)
                 ' With the printer dialog turned off, Print runs without showing a modal prompt.
                 AppSettings.Printing.prtPrinterDialog = False
                 w.btnPrint.PerformClick()
                 Assert.Equal(2, pages)
                 ' The file may appear after the click returns, so the folder is polled up to 100
                 ' times, 200 ms apart.
                 For i = 1 To 100
                     pdfs.Refresh()
                     If pdfs.Exists AndAlso pdfs.GetFiles().Length > before Then Exit For
                     Threading.Thread.Sleep(200)
                 Next
                 Assert.True(pdfs.GetFiles().Length > before, "the printer wrote no PDF")
             End Sub)
    End Sub

End Class
