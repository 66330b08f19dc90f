' Prints, previews and exports a tabular report held in a DataTable, with optional per-group
' subtotal rows and a final grand totals row. Callers set the shared column settings (names, total
' specs, widths, image flags, grouping), call InitialiseReport to fix the orientation, rows per
' page and table columns, and fill dtRpt. They then call CheckTotals, which appends subtotal rows,
' sorts everything into dtGrp and adds the grand totals row. Print and preview both render dtGrp
' through doc_PrintPage1, which uses rRowsPrinted and rPage to carry its position from one page to
' the next. Export writes dtRpt through the Export module in the format picked in cboExport.
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data
Imports System.Windows.Forms
Public Class frmReport
#Region "Variable Declarations"
    ''' <summary>
    ''' Title texts drawn at the top of every page by Header.
    ''' </summary>
    Public Shared pReportName As String = "Report Name"            ' Report Details
    Public Shared pReportHeader1 As String = "Report Header 1"
    Public Shared pReportHeader2 As String = "Report Header 2"
    Public Shared pCompanyName As String = "Company Name"

    ''' <summary>
    ''' Kept so CallPrinterDialog can reapply the orientation after a printer is chosen.
    ''' </summary>
    Private Shared pIsLandscape As Boolean = False

    ''' <summary>
    ''' Column names; CreateTable uses them for both tables, and ColHeader prints the first 10
    ''' characters as headings.
    ''' </summary>
    Public Shared pCol(11) As String
    ''' <summary>
    ''' Total spec per column: three letters (SUM, AVG or CNT) then one decimal digit, e.g. "SUM2"
    ''' sums and prints with two decimals; empty means no total.
    ''' </summary>
    Public Shared pTot(11) As String
    ''' <summary>
    ''' Character limit for text cells when printed; values below 10 are raised to 10.
    ''' </summary>
    Public Shared pFrt(11) As Integer
    ''' <summary>
    ''' 0 for text, 1 for a large 80x80 image, 2 for a small 16x16 image; the cell holds the image's
    ''' index in the matching image list.
    ''' </summary>
    Public Shared pImg(11) As Integer
    ''' <summary>
    ''' A non-empty entry marks a column whose values are summed per group into the subtotal rows.
    ''' </summary>
    Public Shared pGrp(11) As String
    ''' <summary>
    ''' Index of the column whose value defines the groups; -1 means no grouping.
    ''' </summary>
    Public Shared pGroup As Integer = -1
    ''' <summary>
    ''' Sort expression for dtRpt.Select when pGroup is -1.
    ''' </summary>
    Public Shared pOrder As String = ""

    Public gvReportData As String
    Private Number As Integer

    Public Property FormAccess() As Integer
        Get
            Return Number
        End Get
        Set(ByVal Value As Integer)
            Number = Value
        End Set
    End Property

    Public Shared Property FormTitle() As Integer
        Get
            Return CInt(My.Forms.frmReport.Text)
        End Get
        Set(ByVal Value As Integer)
            My.Forms.frmReport.Text = CStr(Value)
        End Set
    End Property

    ''' <summary>
    ''' Page number of the page being drawn; reset to 0 before each print or preview.
    ''' </summary>
    Dim rPage As Integer = 0
    ''' <summary>
    ''' Number of rows in dtGrp to print, set by CheckTotals.
    ''' </summary>
    Dim rRows As Integer = 0
    ''' <summary>
    ''' Rows already drawn; it persists between PrintPage events so the next page resumes where the
    ''' last one stopped.
    ''' </summary>
    Dim rRowsPrinted As Integer = 0
    ''' <summary>
    ''' Rows per page, set by InitialiseReport.
    ''' </summary>
    Dim rFoot As Integer
    ''' <summary>
    ''' Index of the last report column: 7 in portrait (8 columns), 10 in landscape (11 columns).
    ''' </summary>
    Dim rCols As Integer = 0
    ''' <summary>
    ''' X position of the first column; every column and rule is placed relative to it.
    ''' </summary>
    Dim rPos As Integer = AppSettings.Printing.prtLeftMargin

    ''' <summary>
    ''' fnt1 is for the company name, fnt2 for the report name, fnt3 for body text and fnt4 for the
    ''' two header lines.
    ''' </summary>
    Dim fnt1 As Font = New Font("arial", 12, FontStyle.Bold, GraphicsUnit.Point)
    Dim fnt2 As Font = New Font("arial", 10, FontStyle.Bold, GraphicsUnit.Point)
    Dim fnt3 As Font = New Font("arial", 10, FontStyle.Regular, GraphicsUnit.Point)
    Dim fnt4 As Font = New Font("arial", 8, FontStyle.Italic, GraphicsUnit.Point)

    ''' <summary>
    ''' Must be True before print, preview or export will run.
    ''' </summary>
    Public DataPresent As Boolean = False
    ''' <summary>
    ''' Rows as loaded, plus the subtotal rows CheckTotals appends.
    ''' </summary>
    Public dtRpt As New DataTable
    ''' <summary>
    ''' Sorted copy of dtRpt plus the grand totals row; this is what gets printed.
    ''' </summary>
    Public dtGrp As New DataTable
    Public dtView As New DataView
    ''' <summary>
    ''' Set by CheckTotals when any column has a total, so a rule is drawn above the last printed
    ''' row.
    ''' </summary>
    Dim rTotals As Boolean = False
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Hides the printer button when the printer dialog is turned off in the settings, and resets
    ''' the status label and export choice.
    ''' </summary>
    Private Sub frmReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If AppSettings.Printing.prtPrinterDialog = False Then
            btnPrinter.Visible = False
        End If

        Me.Opacity = AppSettings.Environment.Opacity
        ProgressText(0, "")
        dtRpt.TableName = "ReportData"
        cboExport.SelectedIndex = 0
        ' Column settings made before the form loads are wiped here, so they must be set after
        ' Load.
        ClearCol()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
#End Region


#Region "Set-up/Initialisation"
    ''' <summary>
    ''' Needs pCol and pImg set beforehand, since HasImage and CreateTable read them.
    ''' </summary>
    Public Sub InitialiseReport(ByVal IsLandscape As Boolean)
        pIsLandscape = IsLandscape
        doc.DefaultPageSettings.Landscape = pIsLandscape     ' Set the Orientation
        ' Landscape fits 11 columns at 95 units each; portrait fits 8.
        rCols = IIf(doc.DefaultPageSettings.Landscape = True, 10, 7)
        ' Text rows per page at 20 units each: 32 in landscape, 49 in portrait.
        rFoot = IIf(doc.DefaultPageSettings.Landscape = True, 32, 49)

        ' Image rows are taller, so fewer fit: large images leave 7 (landscape) or 11 (portrait)
        ' rows, and small images leave 18 or 28.
        If rFoot = 32 And HasImage() = 1 Then
            rFoot = 7
        ElseIf rFoot = 32 And HasImage() = 2 Then
            rFoot = 18
        ElseIf rFoot = 49 And HasImage() = 1 Then
            rFoot = 11
        ElseIf rFoot = 49 And HasImage() = 2 Then
            rFoot = 28
        End If

        ' Must run after rCols is set, since rCols decides whether columns 8 to 10 are created.
        CreateTable()
    End Sub

    ''' <summary>
    ''' Returns the image type of the first image column within 0..rCols, or 0 if there is none.
    ''' </summary>
    Private Function HasImage() As Integer
        Dim rVal As Integer = 0
        For i = 0 To rCols
            If pImg(i) <> 0 Then
                rVal = pImg(i)
                Exit For
            End If
        Next
        Return rVal
    End Function

    Private Sub btnPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrinter.Click
        Call CallPrinterDialog()
    End Sub
#End Region

#Region "Printing/Preview/Export"
    ''' <summary>
    ''' When the printer dialog setting is on, printing only starts if the user confirms the dialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If DataPresent = True Then
            Dim rDialog As Boolean = True

            If AppSettings.Printing.prtPrinterDialog = True Then
                rDialog = CallPrinterDialog()
            End If

            If rDialog = True Then
                ' Counters restart so page numbering and rows begin from the top.
                rRowsPrinted = 0
                rPage = 0
                doc.Print()
            End If
        Else
            Messages.Msg("No data has been generated.", "W", "")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the user picks OK, after copying the chosen printer into doc.
    ''' </summary>
    Private Function CallPrinterDialog() As Boolean
        If pdgPrinter.ShowDialog = Windows.Forms.DialogResult.OK Then
            doc.PrinterSettings = pdgPrinter.PrinterSettings
            ' Reapplied after the printer change so the report keeps the orientation set in
            ' InitialiseReport.
            doc.DefaultPageSettings.Landscape = pIsLandscape
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If DataPresent = True Then
            rRowsPrinted = 0
            rPage = 0
            ' Mono's preview leaves its own controller on the document, so Print would only preview.
            Dim controller As PrintController = doc.PrintController
            Preview.ShowDialog()
            doc.PrintController = controller
        Else
            Messages.Msg("No data has been generated.", "W", "")
        End If
    End Sub

    ''' <summary>
    ''' Runs once per page: it draws the header, column headings and footer, then rows from dtGrp
    ''' until the page is full or the rows run out.
    ''' </summary>
    Private Sub doc_PrintPage1(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles doc.PrintPage
        Dim a, nVal, fLen As Integer

        ' Counted first, so the footer and the page-break test both see this page's number.
        rPage += 1

        ' Print Header for Report
        Header("R", e)

        ' Print Headings
        ColHeader("R", e)

        ' Print Footer
        Footer("R", rPage, e)

        ' NOW PRINT THE ROW
        Dim rDet As DataRow
        Dim XPos, YPos As Integer
        ' Each row adds 20 before drawing, so the first row sits at 130, below the heading rule at
        ' 125.
        YPos = 110
        Dim strFormat As New StringFormat
        ' Right-to-left drawing at XPos + 90 right-aligns total columns against their 95-unit
        ' slot.
        strFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft
        While rRowsPrinted < rRows
            YPos = YPos + 20
            XPos = rPos
            rRowsPrinted += 1
            ' A rule above the final row, which is the grand totals row when totals exist.
            If rRows = rRowsPrinted And rTotals = True Then
                Call DoLine(YPos - 3, e)
            End If
            rDet = dtGrp.Rows(rRowsPrinted - 1)
            For a = 0 To rCols
                If Not IsDBNull(rDet.Item(a)) Then
                    If rDet.Item(a) <> "" Then
                        ' Subtotal rows carry "[Tot]" in the group column; they get a rule above
                        ' them.
                        If InStr(rDet.Item(a), "[Tot]") > 0 Then
                            Call DoLine(YPos - 3, e)
                        End If

                        If pTot(a) <> "" Then
                            ' The fourth character of the total spec gives the number of decimals.
                            nVal = Mid(pTot(a), 4, 1)
                            Select Case Mid(pTot(a), 1, 3)
                                Case "CNT"
                                    fLen = pFrt(a)
                                    ' CNT columns hold text, so they are printed truncated but
                                    ' right-aligned like the other totals.
                                    If fLen < 10 Then fLen = 10
                                    e.Graphics.DrawString(Mid(rDet.Item(a), 1, fLen), fnt3, Brushes.Black, XPos + 90, YPos, strFormat)
                                Case Else
                                    ' For example, 12.5 with spec "SUM2" prints as "12.50".
                                    e.Graphics.DrawString(Format(CDbl(rDet.Item(a)), GetFormat(nVal)), fnt3, Brushes.Black, XPos + 90, YPos, strFormat)
                            End Select

                        ElseIf pImg(a) <> 0 Then
                            ' Large images push the row down by a further 70 units and small ones
                            ' by 15, which is why InitialiseReport lowers rFoot for them.
                            If pImg(a) = 1 Then
                                e.Graphics.DrawImage(imageListLarge.Images(CInt(rDet.Item(a))), XPos, YPos, 80, 80)
                                YPos = YPos + 70
                            Else
                                e.Graphics.DrawImage(imageListSmall.Images(CInt(rDet.Item(a))), XPos, YPos, 16, 16)
                                YPos = YPos + 15
                            End If
                        Else
                            fLen = pFrt(a)
                            If fLen < 10 Then fLen = 10
                            ' Text columns leave the "[Tot]" label unprinted; only the rule above
                            ' it shows.
                            If InStr(rDet.Item(a), "[Tot]") = 0 Then
                                e.Graphics.DrawString(Mid(rDet.Item(a), 1, fLen), fnt3, Brushes.Black, XPos, YPos)
                            End If
                        End If
                    End If
                End If
                ' Each column takes a fixed 95 units whatever it holds.
                XPos += 95
            Next a

            ' Start a new page when this one is full, or stop after the last row
            If rRowsPrinted = rFoot * rPage And rRowsPrinted < rRows Then
                e.HasMorePages = True
                Exit Sub
            ElseIf rRows = rRowsPrinted Then
                e.HasMorePages = False
                ' Counters are reset so a later print or preview starts from the first row.
                rRowsPrinted = 0
                rPage = 0
                Exit Sub
            End If
        End While
    End Sub

    ''' <summary>
    ''' Resets all shared column settings to their empty state; pGroup is set back to -1 as well.
    ''' </summary>
    Public Shared Sub ClearCol()
        For x = 0 To 10
            pCol(x) = ""
            pTot(x) = ""
            pFrt(x) = 10
            pGrp(x) = ""
            pImg(x) = 0
            pGroup = -1
        Next
    End Sub

    ''' <summary>
    ''' Fills dtRpt with rRows rows in which every column holds the row number, e.g. row 3 is "3" in
    ''' each column.
    ''' </summary>
    Private Sub TestTable()
        Dim i, j As Integer
        Dim dRow As DataRow
        For i = 1 To rRows
            ' Add the Row to the Data Table
            dRow = dtRpt.NewRow()
            For j = 0 To rCols
                dRow(j) = CStr(i)
            Next
            dtRpt.Rows.Add(dRow)
        Next
    End Sub

    ''' <summary>
    ''' Both tables get the same string columns in the same order, so SortData's ImportRow lines
    ''' values up by position.
    ''' </summary>
    Public Sub CreateTable()

        ' Add the Columns to the Data Table
        dtRpt.Columns.Clear()
        dtRpt.Columns.Add(pCol(0), GetType(String))
        dtRpt.Columns.Add(pCol(1), GetType(String))
        dtRpt.Columns.Add(pCol(2), GetType(String))
        dtRpt.Columns.Add(pCol(3), GetType(String))
        dtRpt.Columns.Add(pCol(4), GetType(String))
        dtRpt.Columns.Add(pCol(5), GetType(String))
        dtRpt.Columns.Add(pCol(6), GetType(String))
        dtRpt.Columns.Add(pCol(7), GetType(String))
        ' Only landscape (rCols = 10) has columns 8 to 10.
        If rCols > 7 Then
            dtRpt.Columns.Add(pCol(8), GetType(String))
            dtRpt.Columns.Add(pCol(9), GetType(String))
            dtRpt.Columns.Add(pCol(10), GetType(String))
        End If

        dtGrp.Columns.Clear()
        dtGrp.Columns.Add(pCol(0), GetType(String))
        dtGrp.Columns.Add(pCol(1), GetType(String))
        dtGrp.Columns.Add(pCol(2), GetType(String))
        dtGrp.Columns.Add(pCol(3), GetType(String))
        dtGrp.Columns.Add(pCol(4), GetType(String))
        dtGrp.Columns.Add(pCol(5), GetType(String))
        dtGrp.Columns.Add(pCol(6), GetType(String))
        dtGrp.Columns.Add(pCol(7), GetType(String))
        If rCols > 7 Then
            dtGrp.Columns.Add(pCol(8), GetType(String))
            dtGrp.Columns.Add(pCol(9), GetType(String))
            dtGrp.Columns.Add(pCol(10), GetType(String))
        End If
    End Sub
#End Region

#Region "Report Generation"
    ''' <summary>
    ''' Shows a status in lblProgress, with MyMode as a prefix; codes outside 0 to 3 leave the label
    ''' unchanged.
    ''' </summary>
    Public Sub ProgressText(ByVal MyNo As Integer, ByVal MyMode As String)
        Select Case MyNo
            Case 0
                lblProgress.ForeColor = Color.Yellow
                lblProgress.Text = MyMode & "No Data Generated"
            Case 1
                lblProgress.ForeColor = Color.White
                lblProgress.Text = MyMode & "Data Generated"
            Case 2
                lblProgress.ForeColor = Color.Red
                lblProgress.Text = MyMode & "Generating Data..."
            Case 3
                lblProgress.ForeColor = Color.Red
                lblProgress.Text = MyMode & "Loading Data..."
        End Select
        ' Lets the label repaint while a long generation holds the UI thread.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Draws a full-width horizontal rule at height MyY, ending at 790 in portrait or 1130 in
    ''' landscape.
    ''' </summary>
    Private Sub DoLine(ByVal MyY As Integer, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim xVarr As Integer = 790

        If doc.DefaultPageSettings.Landscape = True Then
            xVarr = 1130
        End If
        e.Graphics.DrawLine(Pens.Black, rPos - 5, MyY, xVarr, MyY)
    End Sub

    ''' <summary>
    ''' Draws the column headings on the band from 100 to 125 and a rule below them.
    ''' </summary>
    Private Sub ColHeader(ByVal MyType As String, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim YPos As Integer = 100
        Dim XPos As Integer
        Dim XPosr As Integer = 790
        Dim XPosl As Integer = 665
        Dim nC As Integer = -1
        Dim strFormat As New StringFormat
        strFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft
        If doc.DefaultPageSettings.Landscape = True Then
            XPosr = 1130
            XPosl = 1045
        End If

        If MyType = "R" Then
            ' In portrait, steps 0 to 665 by 95 give eight positions, one per column 0 to 7.
            For XPos = 0 To XPosl Step 95
                nC += 1
                ' Total columns get right-aligned headings to sit over their right-aligned values;
                ' image columns get none.
                If pTot(nC) <> "" Then
                    e.Graphics.DrawString(Mid(pCol(nC), 1, 10), fnt3, Brushes.Black, XPos + rPos + 90, YPos + 5, strFormat)
                Else
                    If pImg(nC) = 0 Then
                        e.Graphics.DrawString(Mid(pCol(nC), 1, 10), fnt3, Brushes.Black, XPos + rPos, YPos + 5)
                    End If
                End If
            Next

            YPos += 25
            e.Graphics.DrawLine(Pens.Black, rPos - 5, YPos, XPosr, YPos)
        End If
    End Sub

    ''' <summary>
    ''' Draws the footer rule, the product name and the page number at 1120 in portrait or 780 in
    ''' landscape.
    ''' </summary>
    Private Sub Footer(ByVal MyType As String, ByVal MyPNo As Integer, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim YPos As Integer = 1120
        Dim XPosl As Integer = 680
        Dim XPosr As Integer = 790

        If doc.DefaultPageSettings.Landscape = True Then
            XPosl = 1020
            XPosr = 1130
            YPos = 780
        End If
        If MyType = "R" Then
            e.Graphics.DrawLine(Pens.Black, rPos - 5, YPos, XPosr, YPos)
            e.Graphics.DrawString("Printed by :" & Application.ProductName, fnt3, Brushes.Black, rPos, YPos + 5)
            e.Graphics.DrawString("Page :" & CStr(MyPNo), fnt3, Brushes.Black, XPosl, YPos + 5)
        End If
    End Sub

    ''' <summary>
    ''' Draws the company name, report name, date, time and two header lines, stacked by font
    ''' height, then the rule at 100.
    ''' </summary>
    Private Sub Header(ByVal MyType As String, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim YPos As Integer = 0
        Dim XPosl As Integer = 680
        Dim XPosr As Integer = 790

        If doc.DefaultPageSettings.Landscape = True Then
            XPosl = 1020
            XPosr = 1130
        End If

        If MyType = "R" Then
            ' Each line is drawn one font height below the running YPos.
            e.Graphics.DrawString(pCompanyName, fnt1, Brushes.Black, rPos - 2, YPos + fnt1.GetHeight(e.Graphics))
            e.Graphics.DrawString("Date : " & CStr(Today), fnt3, Brushes.Black, XPosl - 30, YPos + fnt3.GetHeight(e.Graphics))
            YPos = YPos + (fnt1.GetHeight(e.Graphics) + 5)
            e.Graphics.DrawString(pReportName, fnt2, Brushes.Black, rPos, YPos + fnt2.GetHeight(e.Graphics))
            e.Graphics.DrawString("Time : " & CStr(TimeOfDay), fnt3, Brushes.Black, XPosl - 30, YPos + fnt3.GetHeight(e.Graphics))
            YPos = YPos + fnt2.GetHeight(e.Graphics)
            e.Graphics.DrawString(pReportHeader1, fnt4, Brushes.Black, rPos, YPos + fnt3.GetHeight(e.Graphics))
            YPos = YPos + fnt2.GetHeight(e.Graphics)
            e.Graphics.DrawString(pReportHeader2, fnt4, Brushes.Black, rPos, YPos + fnt3.GetHeight(e.Graphics))
            YPos = YPos + fnt2.GetHeight(e.Graphics)

            ' Fixed at 100, whatever the font heights, because ColHeader starts its band there.
            e.Graphics.DrawLine(Pens.Black, rPos - 5, 100, XPosr, 100)
        End If
    End Sub

#End Region

#Region "Group Totals"
    ''' <summary>
    ''' Must run after dtRpt is filled and before printing: it sets rRows, adds subtotal rows, sorts
    ''' into dtGrp and appends the grand totals row.
    ''' </summary>
    Public Sub CheckTotals()
        Dim i, n, t, nDec As Integer
        Dim gVal As Double() = New Double(11) {}
        Dim tVal As Double() = New Double(11) {}
        Dim dRow As DataRow
        Dim tRow As DataRow

        Dim MyGrp As String = ""
        Dim MyTyp As String = ""
        rTotals = False
        ' Starts at the loaded row count; AddSubtotal and the grand totals row each add one.
        rRows = dtRpt.Rows.Count

        For i = 0 To rCols
            If pTot(i) <> "" Then
                rTotals = True
                gVal(i) = 0
            End If
        Next

        ' The totals pass runs when any column has a total set, or when pGroup is not -1.
        If rTotals = True Or pGroup <> -1 Then
            ' Adds the subtotal row of the group in MyGrp. rRows counts every row that will be
            ' printed, including the subtotal rows and the grand totals row.
            Dim AddSubtotal = Sub()
                tRow = dtRpt.NewRow()
                ' The group column gets the group's key plus " [Tot]", e.g. "North [Tot]"; columns
                ' marked in pGrp get the group sum and all others are left empty.
                tRow(0) = IIf(pGroup = 0, MyGrp & " [Tot]", IIf(pGrp(0) = "", "", tVal(0)))
                tRow(1) = IIf(pGroup = 1, MyGrp & " [Tot]", IIf(pGrp(1) = "", "", tVal(1)))
                tRow(2) = IIf(pGroup = 2, MyGrp & " [Tot]", IIf(pGrp(2) = "", "", tVal(2)))
                tRow(3) = IIf(pGroup = 3, MyGrp & " [Tot]", IIf(pGrp(3) = "", "", tVal(3)))
                tRow(4) = IIf(pGroup = 4, MyGrp & " [Tot]", IIf(pGrp(4) = "", "", tVal(4)))
                ' When grouping on column 5, that cell holds both the label and that column's
                ' subtotal.
                tRow(5) = IIf(pGroup = 5, MyGrp & " [Tot] " & IIf(pGrp(5) = "", "", tVal(5)), IIf(pGrp(5) = "", "", tVal(5)))
                tRow(6) = IIf(pGroup = 6, MyGrp & " [Tot]", IIf(pGrp(6) = "", "", tVal(6)))
                tRow(7) = IIf(pGroup = 7, MyGrp & " [Tot]", IIf(pGrp(7) = "", "", tVal(7)))
                If rCols > 7 Then
                    tRow(8) = IIf(pGroup = 8, MyGrp & " [Tot]", IIf(pGrp(8) = "", "", tVal(8)))
                    tRow(9) = IIf(pGroup = 9, MyGrp & " [Tot]", IIf(pGrp(9) = "", "", tVal(9)))
                    tRow(10) = IIf(pGroup = 10, MyGrp & " [Tot]", IIf(pGrp(10) = "", "", tVal(10)))
                End If
                dtRpt.Rows.Add(tRow)
                rRows += 1
            End Sub

            'Create an extra row to store each grouping
            t = dtRpt.Rows.Count - 1
            ' t is fixed before any subtotal rows are appended, so the loop visits only the loaded
            ' rows.
            n = 0
            While n <= t
                dRow = dtRpt.Rows(n)
                For i = 0 To rCols
                    If pTot(i) <> "" Then
                        ' Mid(pTot, 4, 1) is the decimals digit; CInt fails if it is not numeric.
                        nDec = CInt(Mid(pTot(i), 4, 1))
                        MyTyp = Mid(pTot(i), 1, 3)
                        If Not IsDBNull(dRow.Item(i)) And IsNumeric(dRow.Item(i)) And MyTyp <> "CNT" Then
                            ' Each value is rounded to the column's decimals before it is added,
                            ' e.g. 2.346 with "SUM2" adds 2.35.
                            gVal(i) += CDbl(Format(CDbl(dRow.Item(i)), GetFormat(nDec)))
                        ElseIf Not IsDBNull(dRow.Item(i)) And MyTyp = "CNT" Then
                            gVal(i) += 1
                        End If
                    End If

                    If pGrp(i) <> "" Then
                        ' And binds tighter than Or: a group closes when the key changes from a
                        ' non-empty key, or at the last row.
                        If MyGrp <> CStr(dRow.Item(pGroup)) And MyGrp <> "" Or n = t Then
                            If n = t Then
                                If MyGrp <> dRow.Item(pGroup) Then
                                    ' The last row starts a group of its own, so the one before it
                                    ' is closed first.
                                    If MyGrp <> "" Then AddSubtotal()
                                    MyGrp = CStr(dRow.Item(pGroup))
                                    For p = 0 To rCols
                                        tVal(p) = 0
                                    Next
                                End If
                                If Not IsDBNull(dRow.Item(i)) And IsNumeric(dRow.Item(i)) And MyTyp <> "CNT" Then
                                    tVal(i) += CDbl(Format(CDbl(dRow.Item(i)), GetFormat(nDec)))
                                ElseIf Not IsDBNull(dRow.Item(i)) And MyTyp = "CNT" Then
                                    tVal(i) += 1
                                End If
                            End If

                            ' Closes the open group, whose sum now includes the last row.
                            AddSubtotal()
                            MyGrp = CStr(dRow.Item(pGroup))
                            For p = 0 To rCols
                                tVal(p) = 0
                            Next
                        ElseIf MyGrp = "" Then
                            MyGrp = CStr(dRow.Item(pGroup))
                        End If

                        ' Adds the current row to its group's running sum after any group change
                        ' above.
                        If Not IsDBNull(dRow.Item(i)) And IsNumeric(dRow.Item(i)) And MyTyp <> "CNT" Then
                            tVal(i) += CDbl(Format(CDbl(dRow.Item(i)), GetFormat(nDec)))
                        ElseIf Not IsDBNull(dRow.Item(i)) And MyTyp = "CNT" Then
                            tVal(i) += 1
                        End If
                    End If
                Next
                n += 1
            End While

            ' Build the Group Totals row into the DataTable
            For i = 0 To rCols
                If pTot(i) <> "" Then
                    MyTyp = Mid(pTot(i), 1, 3)
                    nDec = CInt(Mid(pTot(i), 4, 1))
                    ' AVG divides by the record count t + 1; SUM and CNT keep the running total,
                    ' and the result is rounded to the column's decimals.
                    gVal(i) = CDbl(Format(GetTotals(gVal(i), MyTyp, t + 1), GetFormat(nDec)))
                End If
            Next

            ' Grouped reports sort on the group column, so each "key [Tot]" row, which starts with
            ' the key, lands after that group's rows.
            If pGroup = -1 Then
                SortData(pOrder)
            Else
                SortData(pCol(pGroup))
            End If
            ' Added after sorting, so the grand totals row is always the last printed row.
            dRow = dtGrp.NewRow()
            For i = 0 To rCols
                ' Zero totals print as blank cells.
                dRow(i) = CStr(IIf(gVal(i) = 0, "", gVal(i)))
            Next
            dtGrp.Rows.Add(dRow)
            rRows += 1
        Else
            SortData(pOrder)
        End If
    End Sub
    ''' <summary>
    ''' Maps 0 to 4 decimals to a Format pattern, e.g. 3 gives "0.000"; any other value gives "0".
    ''' </summary>
    Private Function GetFormat(ByVal MyDec As Integer) As String
        If MyDec = 0 Then
            GetFormat = "0"
        ElseIf MyDec = 1 Then
            GetFormat = "0.0"
        ElseIf MyDec = 2 Then
            GetFormat = "0.00"
        ElseIf MyDec = 3 Then
            GetFormat = "0.000"
        ElseIf MyDec = 4 Then
            GetFormat = "0.0000"
        Else
            GetFormat = "0"
        End If
    End Function
    ''' <summary>
    ''' Returns 0 for any type other than SUM, CNT or AVG.
    ''' </summary>
    Private Function GetTotals(ByVal MyTot As Double, ByVal MyTyp As String, ByVal MyCount As Integer) As Double
        If MyTyp = "SUM" Or MyTyp = "CNT" Then
            GetTotals = MyTot
        ElseIf MyTyp = "AVG" Then
            ' MyCount is the number of records; dtRpt also holds the subtotal rows by now.
            GetTotals = MyTot / MyCount
        End If
    End Function
    ''' <summary>
    ''' Rebuilds dtGrp from dtRpt in the given order, leaving dtRpt unchanged.
    ''' </summary>
    Private Sub SortData(ByVal sort As String)
        dtGrp.Rows.Clear()
        Dim row As DataRow
        ' An empty filter selects every row; sort is a DataView-style sort expression such as a
        ' column name.
        Dim rows() As DataRow = dtRpt.Select("", sort)
        For Each row In rows
            dtGrp.ImportRow(row)
        Next
        dtGrp.AcceptChanges()
    End Sub
#End Region

#Region "Export"
    ''' <summary>
    ''' Appends the format's extension when the chosen name lacks it, e.g. "sales" becomes
    ''' "sales.csv", and reports any export error in a message.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If DataPresent = False Then
            Messages.Msg("No data available to export!", "W", "")
        Else
            SaveFile.Filter = GetFilter(cboExport.SelectedIndex)
            SaveFile.FileName = ""
            If SaveFile.ShowDialog = DialogResult.OK Then
                Dim MyFile As String = SaveFile.FileName
                Dim tExp As String = GetExt(cboExport.SelectedIndex)
                If Microsoft.VisualBasic.Right$(MyFile, Len(tExp)) <> tExp Then
                    MyFile = MyFile & tExp
                End If
                Try
                    DoExport(cboExport.SelectedIndex, MyFile)
                    Messages.Msg("Data exported successfully!", "I", "")
                Catch ex As Exception
                    Messages.Msg("An error has been encountered!", "E", ex.Message)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dialog filter for each cboExport index; an unknown index gives an empty filter.
    ''' </summary>
    Private Function GetFilter(ByVal MyNo As Integer) As String
        Dim rVal As String = ""
        Select Case MyNo
            Case 0
                rVal = "Excel|*xls"
            Case 1
                rVal = "CSV File|*.csv"
            Case 2
                rVal = "Text File|*.txt"
            Case 3
                rVal = "XML File|*.xml"
            Case 4
                rVal = "Html File|*.html"
        End Select
        Return rVal
    End Function
    ''' <summary>
    ''' File extension for each cboExport index, matching GetFilter's order.
    ''' </summary>
    Private Function GetExt(ByVal MyNo As Integer) As String
        Dim rVal As String = ""
        Select Case MyNo
            Case 0
                rVal = ".xls"
            Case 1
                rVal = ".csv"
            Case 2
                rVal = ".txt"
            Case 3
                rVal = ".xml"
            Case 4
                rVal = ".html"
        End Select
        Return rVal
    End Function
    ''' <summary>
    ''' Exports dtRpt in load order with its subtotal rows, without the sort or the grand totals row
    ''' that dtGrp has; indexes 0 and 4 both write HTML.
    ''' </summary>
    Private Sub DoExport(ByVal MyNo As Integer, ByVal MyFile As String)
        Select Case MyNo
            Case 1
                Export.ExportCSV(dtRpt, MyFile)
            Case 2
                Export.ExportText(dtRpt, MyFile)
            Case 3
                Export.ExportXML(dtRpt, MyFile)
            Case 0, 4
                Export.ExportHTML(dtRpt, MyFile)
        End Select
    End Sub
#End Region

End Class
