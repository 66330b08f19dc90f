' Keeps the report wizard's column rows consistent with each other. Group checkboxes 2 to 11 act
' as a single choice: checking one clears the others through SetGroup, copies that row's column
' position into cboOrder and locks cboOrder, while unchecking shows "No Grouping" and unlocks it.
' The width selectors on rows 1 to 6 compare their new index with the previous one stored in
' ColVal, then pass the affected following rows to ColumnWidth, which resets those rows and
' enables or disables them. Resetting a checkbox or combo raises that control's own change
' handler, so these handlers call each other in chains, and the order of steps inside each handler
' matters.
Partial Public Class FrmRptWiz
    Inherits frmReport

#Region "Group Checkbox Changed"

    ''' <summary>
    ''' Checking row 2's group box is kept only when cboCol2 has an entry past index 0. Otherwise
    ''' the box is forced back off, so a row with no column chosen can never be the grouping row.
    ''' </summary>
    Private Sub cbxg2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxg2.CheckedChanged
        If cbxg2.Checked = True And cboCol2.SelectedIndex > 0 Then
            ' SetGroup runs before the next two lines because unchecking the previously checked
            ' box raises that box's handler. That handler writes "No Grouping" and re-enables
            ' cboOrder, and the following lines then overwrite the label and the order.
            SetGroup(cbxg2)
            ' The order list is offset by one from the column list. For example, choosing item 4
            ' in cboCol2 selects item 3 in cboOrder.
            cboOrder.SelectedIndex = cboCol2.SelectedIndex - 1
            lblStGrp.Text = cboCol2.SelectedItem.ToString
        Else
            ' If the box had just been checked with no column chosen, setting it False raises this
            ' handler again. The nested call lands in this branch with the box already off, so it
            ' only repeats the label and enable steps.
            cbxg2.Checked = False
            lblStGrp.Text = "No Grouping"
        End If
        ' While a group is chosen, the sort order stays fixed to the grouped column, so cboOrder
        ' is locked. It is unlocked whenever this box ends up unchecked, including when SetGroup
        ' clears it for another row.
        cboOrder.Enabled = Not cbxg2.Checked
    End Sub

    ''' <summary>
    ''' Same rules as row 2, applied to cboCol3 and cbxg3. The handlers for rows 4 to 11 below
    ''' repeat the pattern with their own controls.
    ''' </summary>
    Private Sub cbxg3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxg3.CheckedChanged
        If cbxg3.Checked = True And cboCol3.SelectedIndex > 0 Then
            SetGroup(cbxg3)
            cboOrder.SelectedIndex = cboCol3.SelectedIndex - 1
            lblStGrp.Text = cboCol3.SelectedItem.ToString
        Else
            cbxg3.Checked = False
            lblStGrp.Text = "No Grouping"
        End If
        cboOrder.Enabled = Not cbxg3.Checked
    End Sub

    Private Sub cbxg4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxg4.CheckedChanged
        If cbxg4.Checked = True And cboCol4.SelectedIndex > 0 Then
            SetGroup(cbxg4)
            cboOrder.SelectedIndex = cboCol4.SelectedIndex - 1
            lblStGrp.Text = cboCol4.SelectedItem.ToString
        Else
            cbxg4.Checked = False
            lblStGrp.Text = "No Grouping"
        End If
        cboOrder.Enabled = Not cbxg4.Checked
    End Sub

    Private Sub cbxg5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxg5.CheckedChanged
        If cbxg5.Checked = True And cboCol5.SelectedIndex > 0 Then
            SetGroup(cbxg5)
            cboOrder.SelectedIndex = cboCol5.SelectedIndex - 1
            lblStGrp.Text = cboCol5.SelectedItem.ToString
        Else
            cbxg5.Checked = False
            lblStGrp.Text = "No Grouping"
        End If
        cboOrder.Enabled = Not cbxg5.Checked
    End Sub

    Private Sub cbxg6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxg6.CheckedChanged
        If cbxg6.Checked = True And cboCol6.SelectedIndex > 0 Then
            SetGroup(cbxg6)
            cboOrder.SelectedIndex = cboCol6.SelectedIndex - 1
            lblStGrp.Text = cboCol6.SelectedItem.ToString
        Else
            cbxg6.Checked = False
            lblStGrp.Text = "No Grouping"
        End If
        cboOrder.Enabled = Not cbxg6.Checked
    End Sub

    Private Sub cbxg7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxg7.CheckedChanged
        If cbxg7.Checked = True And cboCol7.SelectedIndex > 0 Then
            SetGroup(cbxg7)
            cboOrder.SelectedIndex = cboCol7.SelectedIndex - 1
            lblStGrp.Text = cboCol7.SelectedItem.ToString
        Else
            cbxg7.Checked = False
            lblStGrp.Text = "No Grouping"
        End If
        cboOrder.Enabled = Not cbxg7.Checked
    End Sub

    Private Sub cbxg8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxg8.CheckedChanged
        If cbxg8.Checked = True And cboCol8.SelectedIndex > 0 Then
            SetGroup(cbxg8)
            cboOrder.SelectedIndex = cboCol8.SelectedIndex - 1
            lblStGrp.Text = cboCol8.SelectedItem.ToString
        Else
            cbxg8.Checked = False
            lblStGrp.Text = "No Grouping"
        End If
        cboOrder.Enabled = Not cbxg8.Checked
    End Sub

    Private Sub cbxg9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxg9.CheckedChanged
        If cbxg9.Checked = True And cboCol9.SelectedIndex > 0 Then
            SetGroup(cbxg9)
            cboOrder.SelectedIndex = cboCol9.SelectedIndex - 1
            lblStGrp.Text = cboCol9.SelectedItem.ToString
        Else
            cbxg9.Checked = False
            lblStGrp.Text = "No Grouping"
        End If
        cboOrder.Enabled = Not cbxg9.Checked
    End Sub

    Private Sub cbxg10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxg10.CheckedChanged
        If cbxg10.Checked = True And cboCol10.SelectedIndex > 0 Then
            SetGroup(cbxg10)
            cboOrder.SelectedIndex = cboCol10.SelectedIndex - 1
            lblStGrp.Text = cboCol10.SelectedItem.ToString
        Else
            cbxg10.Checked = False
            lblStGrp.Text = "No Grouping"
        End If
        cboOrder.Enabled = Not cbxg10.Checked
    End Sub

    ''' <summary>
    ''' Row 11 is the last group box handled here. It follows the same accept-or-revert rule as the
    ''' rows above.
    ''' </summary>
    Private Sub cbxg11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxg11.CheckedChanged
        If cbxg11.Checked = True And cboCol11.SelectedIndex > 0 Then
            SetGroup(cbxg11)
            cboOrder.SelectedIndex = cboCol11.SelectedIndex - 1
            lblStGrp.Text = cboCol11.SelectedItem.ToString
        Else
            cbxg11.Checked = False
            lblStGrp.Text = "No Grouping"
        End If
        cboOrder.Enabled = Not cbxg11.Checked
    End Sub

    ''' <summary>
    ''' Makes the group boxes mutually exclusive by unchecking every box from cbxg1 to cbxg11 except
    ''' the one passed in, matched by control name. Only a box that was actually checked raises
    ''' CheckedChanged, because setting False on an unchecked box changes nothing.
    ''' </summary>
    Private Sub SetGroup(ByRef MyGrp As CheckBox)
        If MyGrp.Name <> cbxg1.Name Then cbxg1.Checked = False
        If MyGrp.Name <> cbxg2.Name Then cbxg2.Checked = False
        If MyGrp.Name <> cbxg3.Name Then cbxg3.Checked = False
        If MyGrp.Name <> cbxg4.Name Then cbxg4.Checked = False
        If MyGrp.Name <> cbxg5.Name Then cbxg5.Checked = False
        If MyGrp.Name <> cbxg6.Name Then cbxg6.Checked = False
        If MyGrp.Name <> cbxg7.Name Then cbxg7.Checked = False
        If MyGrp.Name <> cbxg8.Name Then cbxg8.Checked = False
        If MyGrp.Name <> cbxg9.Name Then cbxg9.Checked = False
        If MyGrp.Name <> cbxg10.Name Then cbxg10.Checked = False
        If MyGrp.Name <> cbxg11.Name Then cbxg11.Checked = False
    End Sub

#End Region

#Region "Column Width - Manage Screen Width"

    ''' <summary>
    ''' Resets one following row: its column, width and cbof combos go to index 0 and its group box
    ''' is unchecked. The row is then disabled when Col is 0 or enabled when Col is 1; any other Col
    ''' only resets it. Resetting happens before enabling, so a row that becomes usable again starts
    ''' blank.
    ''' </summary>
    Private Function ColumnWidth(ByRef OrgWdt As ComboBox, ByRef NxtCol As ComboBox, ByRef NxtWdt As ComboBox, ByRef NxtGrp As CheckBox, ByRef NxtFrt As ComboBox, ByVal Col As Integer) As Boolean
        NxtCol.SelectedIndex = 0
        ' Setting the width back to 0 can raise that row's own width handler. If that row had
        ' width 2, its handler re-enables the two rows after it, which is why callers that cover
        ' two rows reset the nearer one first.
        NxtWdt.SelectedIndex = 0
        ' If this row was the grouping row, unchecking raises its group handler. That handler sets
        ' the label to "No Grouping" and unlocks cboOrder.
        NxtGrp.Checked = False
        NxtFrt.SelectedIndex = 0
        If Col = 0 Then
            NxtCol.Enabled = False
            NxtWdt.Enabled = False
            NxtGrp.Enabled = False
            NxtFrt.Enabled = False
        ElseIf Col = 1 Then
            NxtCol.Enabled = True
            NxtWdt.Enabled = True
            NxtGrp.Enabled = True
            NxtFrt.Enabled = True
        End If
    End Function

    ''' <summary>
    ''' Row 1's width index is treated as the number of following rows it covers, from 0 to 2, and
    ''' ColVal(1) holds the index before this change. Each branch handles one old-to-new transition
    ''' and touches only rows whose state actually changes. For example, going from 1 to 2 leaves
    ''' row 2 already covered, so only row 3 is reset and disabled; going from 2 to 1 re-enables
    ''' only row 3.
    ''' </summary>
    Private Sub cbow1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbow1.SelectedIndexChanged
        If ColVal(1) = 0 And cbow1.SelectedIndex = 1 Then
            ColumnWidth(cbow1, cboCol2, cbow2, cbxg2, cbof2, 0)
        ElseIf ColVal(1) = 1 And cbow1.SelectedIndex = 0 Then
            ColumnWidth(cbow1, cboCol2, cbow2, cbxg2, cbof2, 1)
        ElseIf ColVal(1) = 0 And cbow1.SelectedIndex = 2 Then
            ' Row 2 is reset before row 3 is disabled. If row 2 had width 2, its own handler
            ' re-enables rows 3 and 4 during that reset; the next call then covers row 3 again,
            ' while row 4 stays usable.
            ColumnWidth(cbow1, cboCol2, cbow2, cbxg2, cbof2, 0)
            ColumnWidth(cbow1, cboCol3, cbow3, cbxg3, cbof3, 0)
        ElseIf ColVal(1) = 1 And cbow1.SelectedIndex = 2 Then
            ColumnWidth(cbow1, cboCol3, cbow3, cbxg3, cbof3, 0)
        ElseIf ColVal(1) = 2 And cbow1.SelectedIndex = 0 Then
            ColumnWidth(cbow1, cboCol2, cbow2, cbxg2, cbof2, 1)
            ColumnWidth(cbow1, cboCol3, cbow3, cbxg3, cbof3, 1)
        ElseIf ColVal(1) = 2 And cbow1.SelectedIndex = 1 Then
            ColumnWidth(cbow1, cboCol3, cbow3, cbxg3, cbof3, 1)
        End If
        ' Saved last, so the next change compares against this index. An unchanged index, or one
        ' above 2, matches no branch and is only recorded here.
        ColVal(1) = cbow1.SelectedIndex

    End Sub

    ''' <summary>
    ''' Row 2 applies the same transitions to rows 3 and 4, using ColVal(2) as the previous width.
    ''' </summary>
    Private Sub cbow2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbow2.SelectedIndexChanged
        If ColVal(2) = 0 And cbow2.SelectedIndex = 1 Then
            ColumnWidth(cbow2, cboCol3, cbow3, cbxg3, cbof3, 0)
        ElseIf ColVal(2) = 1 And cbow2.SelectedIndex = 0 Then
            ColumnWidth(cbow2, cboCol3, cbow3, cbxg3, cbof3, 1)
        ElseIf ColVal(2) = 0 And cbow2.SelectedIndex = 2 Then
            ColumnWidth(cbow2, cboCol3, cbow3, cbxg3, cbof3, 0)
            ColumnWidth(cbow2, cboCol4, cbow4, cbxg4, cbof4, 0)
        ElseIf ColVal(2) = 1 And cbow2.SelectedIndex = 2 Then
            ColumnWidth(cbow2, cboCol4, cbow4, cbxg4, cbof4, 0)
        ElseIf ColVal(2) = 2 And cbow2.SelectedIndex = 0 Then
            ColumnWidth(cbow2, cboCol3, cbow3, cbxg3, cbof3, 1)
            ColumnWidth(cbow2, cboCol4, cbow4, cbxg4, cbof4, 1)
        ElseIf ColVal(2) = 2 And cbow2.SelectedIndex = 1 Then
            ColumnWidth(cbow2, cboCol4, cbow4, cbxg4, cbof4, 1)
        End If
        ColVal(2) = cbow2.SelectedIndex
    End Sub

    ''' <summary>
    ''' Row 3 applies the same transitions to rows 4 and 5.
    ''' </summary>
    Private Sub cbow3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbow3.SelectedIndexChanged
        If ColVal(3) = 0 And cbow3.SelectedIndex = 1 Then
            ColumnWidth(cbow3, cboCol4, cbow4, cbxg4, cbof4, 0)
        ElseIf ColVal(3) = 1 And cbow3.SelectedIndex = 0 Then
            ColumnWidth(cbow3, cboCol4, cbow4, cbxg4, cbof4, 1)
        ElseIf ColVal(3) = 0 And cbow3.SelectedIndex = 2 Then
            ColumnWidth(cbow3, cboCol4, cbow4, cbxg4, cbof4, 0)
            ColumnWidth(cbow3, cboCol5, cbow5, cbxg5, cbof5, 0)
        ElseIf ColVal(3) = 1 And cbow3.SelectedIndex = 2 Then
            ColumnWidth(cbow3, cboCol5, cbow5, cbxg5, cbof5, 0)
        ElseIf ColVal(3) = 2 And cbow3.SelectedIndex = 0 Then
            ColumnWidth(cbow3, cboCol4, cbow4, cbxg4, cbof4, 1)
            ColumnWidth(cbow3, cboCol5, cbow5, cbxg5, cbof5, 1)
        ElseIf ColVal(3) = 2 And cbow3.SelectedIndex = 1 Then
            ColumnWidth(cbow3, cboCol5, cbow5, cbxg5, cbof5, 1)
        End If
        ColVal(3) = cbow3.SelectedIndex
    End Sub

    ''' <summary>
    ''' Row 4 applies the same transitions to rows 5 and 6. A reset of cbow5 here can in turn raise
    ''' row 5's handler.
    ''' </summary>
    Private Sub cbow4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbow4.SelectedIndexChanged
        If ColVal(4) = 0 And cbow4.SelectedIndex = 1 Then
            ColumnWidth(cbow4, cboCol5, cbow5, cbxg5, cbof5, 0)
        ElseIf ColVal(4) = 1 And cbow4.SelectedIndex = 0 Then
            ColumnWidth(cbow4, cboCol5, cbow5, cbxg5, cbof5, 1)
        ElseIf ColVal(4) = 0 And cbow4.SelectedIndex = 2 Then
            ColumnWidth(cbow4, cboCol5, cbow5, cbxg5, cbof5, 0)
            ColumnWidth(cbow4, cboCol6, cbow6, cbxg6, cbof6, 0)
        ElseIf ColVal(4) = 1 And cbow4.SelectedIndex = 2 Then
            ColumnWidth(cbow4, cboCol6, cbow6, cbxg6, cbof6, 0)
        ElseIf ColVal(4) = 2 And cbow4.SelectedIndex = 0 Then
            ColumnWidth(cbow4, cboCol5, cbow5, cbxg5, cbof5, 1)
            ColumnWidth(cbow4, cboCol6, cbow6, cbxg6, cbof6, 1)
        ElseIf ColVal(4) = 2 And cbow4.SelectedIndex = 1 Then
            ColumnWidth(cbow4, cboCol6, cbow6, cbxg6, cbof6, 1)
        End If
        ColVal(4) = cbow4.SelectedIndex
    End Sub

    ''' <summary>
    ''' Row 5 applies the same transitions to rows 6 and 7.
    ''' </summary>
    Private Sub cbow5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbow5.SelectedIndexChanged
        If ColVal(5) = 0 And cbow5.SelectedIndex = 1 Then
            ColumnWidth(cbow5, cboCol6, cbow6, cbxg6, cbof6, 0)
        ElseIf ColVal(5) = 1 And cbow5.SelectedIndex = 0 Then
            ColumnWidth(cbow5, cboCol6, cbow6, cbxg6, cbof6, 1)
        ElseIf ColVal(5) = 0 And cbow5.SelectedIndex = 2 Then
            ColumnWidth(cbow5, cboCol6, cbow6, cbxg6, cbof6, 0)
            ColumnWidth(cbow5, cboCol7, cbow7, cbxg7, cbof7, 0)
        ElseIf ColVal(5) = 1 And cbow5.SelectedIndex = 2 Then
            ColumnWidth(cbow5, cboCol7, cbow7, cbxg7, cbof7, 0)
        ElseIf ColVal(5) = 2 And cbow5.SelectedIndex = 0 Then
            ColumnWidth(cbow5, cboCol6, cbow6, cbxg6, cbof6, 1)
            ColumnWidth(cbow5, cboCol7, cbow7, cbxg7, cbof7, 1)
        ElseIf ColVal(5) = 2 And cbow5.SelectedIndex = 1 Then
            ColumnWidth(cbow5, cboCol7, cbow7, cbxg7, cbof7, 1)
        End If
        ColVal(5) = cbow5.SelectedIndex

    End Sub

    ''' <summary>
    ''' Row 6 is the last width selector handled here. It covers or restores rows 7 and 8 using the
    ''' same old-to-new table as row 1.
    ''' </summary>
    Private Sub cbow6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbow6.SelectedIndexChanged
        If ColVal(6) = 0 And cbow6.SelectedIndex = 1 Then
            ColumnWidth(cbow6, cboCol7, cbow7, cbxg7, cbof7, 0)
        ElseIf ColVal(6) = 1 And cbow6.SelectedIndex = 0 Then
            ColumnWidth(cbow6, cboCol7, cbow7, cbxg7, cbof7, 1)
        ElseIf ColVal(6) = 0 And cbow6.SelectedIndex = 2 Then
            ColumnWidth(cbow6, cboCol7, cbow7, cbxg7, cbof7, 0)
            ColumnWidth(cbow6, cboCol8, cbow8, cbxg8, cbof8, 0)
        ElseIf ColVal(6) = 1 And cbow6.SelectedIndex = 2 Then
            ColumnWidth(cbow6, cboCol8, cbow8, cbxg8, cbof8, 0)
        ElseIf ColVal(6) = 2 And cbow6.SelectedIndex = 0 Then
            ColumnWidth(cbow6, cboCol7, cbow7, cbxg7, cbof7, 1)
            ColumnWidth(cbow6, cboCol8, cbow8, cbxg8, cbof8, 1)
        ElseIf ColVal(6) = 2 And cbow6.SelectedIndex = 1 Then
            ColumnWidth(cbow6, cboCol8, cbow8, cbxg8, cbof8, 1)
        End If
        ColVal(6) = cbow6.SelectedIndex
    End Sub

#End Region

End Class
