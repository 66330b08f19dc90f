' Drives the report wizard form, turning a settings string and the loaded data tables into a
' report-ready table. Showing the form fills the combos and initialises the layout, and the Data
' button then runs BuildString, BuildReportParams and setscript in that order. BuildReportParams
' parses gvReportData into the shared column, total, format, grouping and image settings and sets
' pOrder, which setscript needs for sorting. DataPresent records whether the last run produced
' rows.
Partial Public Class FrmRptWiz
    Inherits frmReport

    Private Sub FrmRptWiz_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ColourMe()
        Me.Opacity = AppSettings.Environment.Opacity

        ProgressText(3, DoMode)
    End Sub

    Private Sub setscript()
        ' Cleared first so that repeated runs replace the rows instead of adding to them.
        dtRpt.Rows.Clear()

        Dim dR As DataRow
        ' Rows come from dtSearch when it has any, otherwise from dtData, and both are sorted by
        ' pOrder.
        For Each dR In CType(IIf(dtSearch.Rows.Count > 0, dtSearch.Select("", pOrder), dtData.Select("", pOrder)), DataRow())
            dtRpt.ImportRow(dR)
        Next
        dtRpt.AcceptChanges()
    End Sub

    Private Sub btnData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            AppSettings.MouseWait()

            ProgressText(2, DoMode)

            BuildString()
            BuildReportParams()

            setscript()

            pCompanyName = gvCurrentLoad
            ' This replaces the name that BuildReportParams read from the settings string.
            pReportName = txtName.Text
            pReportHeader1 = ""
            pReportHeader2 = ""

            ' An empty result marks the form as having no data and skips CheckTotals.
            If dtRpt.Rows.Count = 0 Then
                ProgressText(0, DoMode)
                Me.DataPresent = False
                Messages.Msg("No Data Generated!", "W", "")
                Exit Sub
            Else
                ProgressText(1, DoMode)
                Me.DataPresent = True
                CheckTotals()
                Messages.Msg("Data Generated!", "I", "")
            End If
        Catch ex As Exception
            ProgressText(0, DoMode)
            Messages.Msg("An error has occured while retrieving data", "E", ex.Message)
            Me.DataPresent = False
        Finally
            AppSettings.MouseGo()
        End Try
    End Sub

    Private Sub FrmRptWiz_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PopulateCombos()
        SetInitialCombos()
        InitialiseReport(pLandscape)

        ProgressText(0, DoMode)
    End Sub

    Private Sub BuildReportParams()
        ClearCol()

        pLandscape = Mid(gvReportData, 1, 1)
        Dim num As Integer
        Dim str, colname As String
        num = 0
        str = ""
        colname = ""

        'GET COLUMNS - Column NO.s and Set up Column names
        For i As Integer = 1 To 12 - 1
            ' Two-digit column indexes sit at even positions 2 to 22, and 99 means the slot is
            ' unused; for i=3 the index is read at position 6 and stored in pCol(2).
            num = Mid(gvReportData, (2 * i), 2)
            If num <> 99 Then
                colname = dtData.Columns(num).ColumnName.ToString
                pCol(i - 1) = colname
            End If
        Next

        'GET TOTALS -- LE/GE nnn  or XXXX
        For i As Integer = 1 To 12 - 1
            ' Four-character totals start at 20+4i, so i=1 reads positions 24 to 27, and XXXX
            ' means no total.
            str = Mid(gvReportData, (20 + (4 * i)), 4)
            If str <> "XXXX" Then
                pTot(i - 1) = str
            End If
        Next

        'GET FORMAT - 2 digit numbers
        For i As Integer = 1 To 12 - 1
            ' Format codes are read at 66+2i, so i=1 reads positions 68 and 69.
            num = Mid(gvReportData, (66 + (2 * i)), 2)
            If num <> 99 Then
                pFrt(i - 1) = num
            End If
        Next

        'GROUPING
        num = Mid(gvReportData, 90, 2)
        ' A group is set only when position 90 is not 99, and its total comes from position 94
        ' when that is not XXXX.
        If num <> 99 Then
            pGroup = num
            str = Mid(gvReportData, 94, 4)
            If str <> "XXXX" Then
                num = Mid(gvReportData, 92, 2)
                pGrp(num) = str
            End If
        End If

        'IMAGES
        num = Mid(gvReportData, 98, 2)
        If num <> 99 Then
            pImg(num) = Mid(gvReportData, 100, 1)
        End If

        pReportName = Mid(gvReportData, 99, 15)

        pOrder = ""
        If cboOrder.SelectedIndex > -1 Then pOrder = cboOrder.SelectedItem.ToString
        InitialiseReport(pLandscape)

        CreateTable()
    End Sub

End Class
