' Holds the option controls of the report form and keeps its summary labels current. Each width
' selector for columns 7 to 10 keeps its last index in ColVal, so a change is compared with the
' previous value and ColumnWidth is applied only to the following columns the new width covers or
' releases. Changes to images, orientation and image size all end in CalcStats, which derives
' columns, rows per page, row count and page count. CalcStats and DoMode both use dtSearch when it
' has rows and dtData otherwise.
Partial Public Class FrmRptWiz
    Inherits frmReport

    ''' <summary>
    ''' Compares the previous index in ColVal(7) with the new one. A rise passes each following
    ''' column it newly covers to ColumnWidth with 0, and a fall passes each column it releases with
    ''' 1. For example, 0 to 2 passes columns 8 and 9 with 0, while 2 to 1 passes only column 9 with
    ''' 1.
    ''' </summary>
    Private Sub cbow7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbow7.SelectedIndexChanged
        'ColVal(7) is as stored in memory 0,1,2,... might be a difference between SelectedIndex and ColVal
        If ColVal(7) = 0 And cbow7.SelectedIndex = 1 Then
            ColumnWidth(cbow7, cboCol8, cbow8, cbxg8, cbof8, 0)
        ElseIf ColVal(7) = 1 And cbow7.SelectedIndex = 0 Then
            ColumnWidth(cbow7, cboCol8, cbow8, cbxg8, cbof8, 1)
        ElseIf ColVal(7) = 0 And cbow7.SelectedIndex = 2 Then
            ' A jump from 0 to 2 handles both following columns, column 8 first and then column 9.
            ColumnWidth(cbow7, cboCol8, cbow8, cbxg8, cbof8, 0)
            ColumnWidth(cbow7, cboCol9, cbow9, cbxg9, cbof9, 0)
        ElseIf ColVal(7) = 1 And cbow7.SelectedIndex = 2 Then
            ColumnWidth(cbow7, cboCol9, cbow9, cbxg9, cbof9, 0)
        ElseIf ColVal(7) = 2 And cbow7.SelectedIndex = 0 Then
            ColumnWidth(cbow7, cboCol8, cbow8, cbxg8, cbof8, 1)
            ColumnWidth(cbow7, cboCol9, cbow9, cbxg9, cbof9, 1)
        ElseIf ColVal(7) = 2 And cbow7.SelectedIndex = 1 Then
            ColumnWidth(cbow7, cboCol9, cbow9, cbxg9, cbof9, 1)
        End If
        ' The new index is stored after the branches so the next change compares against it. An
        ' index with no matching branch, such as -1 or anything above 2, is still stored, and no
        ' ColumnWidth call is made for it.
        ColVal(7) = cbow7.SelectedIndex
    End Sub

    ''' <summary>
    ''' Uses the same scheme one column along, so cbow8 governs columns 9 and 10.
    ''' </summary>
    Private Sub cbow8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbow8.SelectedIndexChanged
        'ColVal(8) is as stored in memory 0,1,2,... might be a difference between SelectedIndex and ColVal
        If ColVal(8) = 0 And cbow8.SelectedIndex = 1 Then
            ColumnWidth(cbow8, cboCol9, cbow9, cbxg9, cbof9, 0)
        ElseIf ColVal(8) = 1 And cbow8.SelectedIndex = 0 Then
            ColumnWidth(cbow8, cboCol9, cbow9, cbxg9, cbof9, 1)
        ElseIf ColVal(8) = 0 And cbow8.SelectedIndex = 2 Then
            ColumnWidth(cbow8, cboCol9, cbow9, cbxg9, cbof9, 0)
            ColumnWidth(cbow8, cboCol10, cbow10, cbxg10, cbof10, 0)
        ElseIf ColVal(8) = 1 And cbow8.SelectedIndex = 2 Then
            ColumnWidth(cbow8, cboCol10, cbow10, cbxg10, cbof10, 0)
        ElseIf ColVal(8) = 2 And cbow8.SelectedIndex = 0 Then
            ColumnWidth(cbow8, cboCol9, cbow9, cbxg9, cbof9, 1)
            ColumnWidth(cbow8, cboCol10, cbow10, cbxg10, cbof10, 1)
        ElseIf ColVal(8) = 2 And cbow8.SelectedIndex = 1 Then
            ColumnWidth(cbow8, cboCol10, cbow10, cbxg10, cbof10, 1)
        End If
        ColVal(8) = cbow8.SelectedIndex
    End Sub

    ''' <summary>
    ''' Uses the same scheme, so cbow9 governs columns 10 and 11.
    ''' </summary>
    Private Sub cbow9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbow9.SelectedIndexChanged
        'ColVal(9) is as stored in memory 0,1,2,... might be a difference between SelectedIndex and ColVal
        If ColVal(9) = 0 And cbow9.SelectedIndex = 1 Then
            ColumnWidth(cbow9, cboCol10, cbow10, cbxg10, cbof10, 0)
        ElseIf ColVal(9) = 1 And cbow9.SelectedIndex = 0 Then
            ColumnWidth(cbow9, cboCol10, cbow10, cbxg10, cbof10, 1)
        ElseIf ColVal(9) = 0 And cbow9.SelectedIndex = 2 Then
            ColumnWidth(cbow9, cboCol10, cbow10, cbxg10, cbof10, 0)
            ColumnWidth(cbow9, cboCol11, cbow11, cbxg11, cbof11, 0)
        ElseIf ColVal(9) = 1 And cbow9.SelectedIndex = 2 Then
            ColumnWidth(cbow9, cboCol11, cbow11, cbxg11, cbof11, 0)
        ElseIf ColVal(9) = 2 And cbow9.SelectedIndex = 0 Then
            ColumnWidth(cbow9, cboCol10, cbow10, cbxg10, cbof10, 1)
            ColumnWidth(cbow9, cboCol11, cbow11, cbxg11, cbof11, 1)
        ElseIf ColVal(9) = 2 And cbow9.SelectedIndex = 1 Then
            ColumnWidth(cbow9, cboCol11, cbow11, cbxg11, cbof11, 1)
        End If
        ColVal(9) = cbow9.SelectedIndex
    End Sub

    ''' <summary>
    ''' Only the transitions between 0 and 1 are handled, so cbow10 can affect column 11 alone; any
    ''' other index is just stored in ColVal(10).
    ''' </summary>
    Private Sub cbow10_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbow10.SelectedIndexChanged
        'ColVal(10) is as stored in memory 0,1,2,... might be a difference between SelectedIndex and ColVal
        If ColVal(10) = 0 And cbow10.SelectedIndex = 1 Then
            ColumnWidth(cbow10, cboCol11, cbow11, cbxg11, cbof11, 0)
        ElseIf ColVal(10) = 1 And cbow10.SelectedIndex = 0 Then
            ColumnWidth(cbow10, cboCol11, cbow11, cbxg11, cbof11, 1)
        End If
        ColVal(10) = cbow10.SelectedIndex
    End Sub

    Private Sub txtName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Enter
        ' "My Report" acts as a placeholder: it is cleared on entry so typing starts empty, and
        ' txtName_Leave restores it when the box is left blank.
        If txtName.Text = "My Report" Then txtName.Text = ""
    End Sub

    Private Sub txtName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Leave
        If txtName.Text = "" Then txtName.Text = "My Report"
    End Sub

    Private Sub cbxImages_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxImages.Click
        ' With images on, column 1 is forced to the last item of cboCol1 and its width, group and
        ' format controls are reset and locked. With images off they are unlocked and column 1
        ' returns to the first item.
        If cbxImages.Checked Then
            ' Changing cboImageSize here raises its SelectedIndexChanged, which runs CalcStats.
            ' The explicit call at the end still refreshes the image label when the index does not
            ' change.
            cboImageSize.SelectedIndex = 1

            cboCol1.SelectedIndex = cboCol1.Items.Count - 1
            cboCol1.Enabled = False

            cbow1.SelectedIndex = 0
            cbow1.Enabled = False

            cbxg1.Checked = False
            cbxg1.Enabled = False

            cbof1.SelectedIndex = 0
            cbof1.Enabled = False
        Else
            ' An index of -1 means no image, which CalcStats maps to the largest rows-per-page
            ' figures.
            cboImageSize.SelectedIndex = -1

            cboCol1.SelectedIndex = 0
            cboCol1.Enabled = True

            cbow1.SelectedIndex = 0
            cbow1.Enabled = True

            cbxg1.Checked = False
            cbxg1.Enabled = True

            cbof1.SelectedIndex = 0
            cbof1.Enabled = True
        End If
        CalcStats()
    End Sub

    Private Sub cboOrient_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOrient.SelectedIndexChanged
        ' A cleared selection of -1 is ignored; otherwise SetExtraCombos runs before CalcStats.
        If cboOrient.SelectedIndex > -1 Then
            SetExtraCombos()
            CalcStats()
        End If
    End Sub

    ''' <summary>
    ''' Only orientation index 0 counts as portrait; any other index, including -1, is shown as
    ''' landscape. Rows per page depend on orientation and image size: portrait gives 48, 11 or 28
    ''' and landscape gives 32, 7 or 18, for no image, size 0 and any other size respectively.
    ''' </summary>
    Private Sub CalcStats()
        If cbxImages.Checked Then
            lblStImg.Text = "Yes"
        Else
            lblStImg.Text = "No"
        End If
        If cboOrient.SelectedIndex = 0 Then
            lblStOrient.Text = "Portrait"
            lblStCol.Text = "7"
        Else
            lblStOrient.Text = "Landscape"
            lblStCol.Text = "11"
        End If
        If cboOrient.SelectedIndex = 0 Then
            If cboImageSize.SelectedIndex = -1 Then
                lblStRow.Text = "48"
            ElseIf cboImageSize.SelectedIndex = 0 Then
                lblStRow.Text = "11"
            Else
                lblStRow.Text = "28"
            End If
        Else
            If cboImageSize.SelectedIndex = -1 Then
                lblStRow.Text = "32"
            ElseIf cboImageSize.SelectedIndex = 0 Then
                lblStRow.Text = "7"
            Else
                lblStRow.Text = "18"
            End If
        End If

        ' Uses the search table when it has rows; with an empty search the full data table is
        ' counted.
        lblNRows.Text = IIf(dtSearch.Rows.Count > 0, CStr(dtSearch.Rows.Count), CStr(dtData.Rows.Count))

        ' Pages are the rounded quotient plus one when the IEEE remainder is positive, which works
        ' out to the ceiling. For 100 rows at 48 per page, 100/48 rounds to 2 and the remainder is
        ' 4, giving 3 pages. For 40 rows, 40/48 rounds to 1 and the remainder is -8, giving 1
        ' page. Zero rows give 0 pages. lblStRow must be set above, because its text is read back
        ' here as the divisor.
        If dtSearch.Rows.Count > 0 Then
            lblNPages.Text = (CInt(dtSearch.Rows.Count / CInt(lblStRow.Text)) + IIf(Math.IEEERemainder(dtSearch.Rows.Count, CDbl(lblStRow.Text)) > 0, 1, 0))
        Else
            lblNPages.Text = (CInt(dtData.Rows.Count / CInt(lblStRow.Text)) + IIf(Math.IEEERemainder(dtData.Rows.Count, CDbl(lblStRow.Text)) > 0, 1, 0))
        End If
    End Sub

    ''' <summary>
    ''' Every image size change, including those made by cbxImages_Click, refreshes the summary.
    ''' </summary>
    Private Sub cboImageSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboImageSize.SelectedIndexChanged
        CalcStats()
    End Sub
    ''' <summary>
    ''' Colours are read as packed ARGB integers from the environment settings. The background
    ''' colour goes on the form, and the foreground colour on each label, the images checkbox and
    ''' the buttons.
    ''' </summary>
    Private Sub ColourMe()
        Dim b As System.Drawing.Color = Color.FromArgb(AppSettings.Environment.BackColour)
        Dim f As System.Drawing.Color = Color.FromArgb(AppSettings.Environment.ForeColour)

        Me.BackColor = b
        Label1.ForeColor = f
        Label2.ForeColor = f
        Label3.ForeColor = f
        Label4.ForeColor = f
        Label5.ForeColor = f
        Label6.ForeColor = f
        Label7.ForeColor = f
        Label8.ForeColor = f
        Label9.ForeColor = f
        Label10.ForeColor = f
        Label11.ForeColor = f
        Label12.ForeColor = f
        Label13.ForeColor = f
        Label14.ForeColor = f
        Label15.ForeColor = f
        Label16.ForeColor = f
        Label17.ForeColor = f
        Label18.ForeColor = f
        Label19.ForeColor = f
        Label20.ForeColor = f
        Label21.ForeColor = f
        Label22.ForeColor = f
        Label23.ForeColor = f
        Label24.ForeColor = f
        Label25.ForeColor = f
        Label26.ForeColor = f
        Label27.ForeColor = f
        Label28.ForeColor = f
        Label29.ForeColor = f
        cbxImages.ForeColor = f
        lblNPages.ForeColor = f
        lblNRows.ForeColor = f
        lblProgress.ForeColor = f
        lblStCalc.ForeColor = f
        lblStCol.ForeColor = f
        lblStGrp.ForeColor = f
        lblStImg.ForeColor = f
        lblStOrient.ForeColor = f
        lblStRow.ForeColor = f
        btnExit.ForeColor = f
        btnExport.ForeColor = f
        btnPreview.ForeColor = f
        btnPrint.ForeColor = f
        btnPrinter.ForeColor = f
    End Sub

    Private Function DoMode() As String
        ' Returns the search prefix whenever dtSearch has rows and the full list prefix otherwise,
        ' matching the table choice in CalcStats.
        Return IIf(dtSearch.Rows.Count > 0, "Search Mode : ", "Full List Mode : ")
    End Function
    
End Class
