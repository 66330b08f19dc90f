' Builds the column page of the report wizard: it fills the column, format and width combos from
' the columns of dtData, keeps the eleven column slots consistent as the user picks, and encodes
' every choice into a fixed-position string stored in gvReportData. PopulateCombos must run before
' SetInitialCombos or SetExtraCombos, because both select index 0 and that index exists only once
' items have been added. Each slot's SelectedIndexChanged handler first asks CheckColUsage to
' reject a column already used in another slot. It then either hands the column's data type to
' ReturnType or clears the slot's format, width and group controls. BuildString reads only
' SelectedIndex values, so the position of every item in the combos is part of the output format.
Partial Public Class FrmRptWiz
	Inherits frmReport

	''' <summary>
	''' Concatenates the settings in a fixed order that later code can only read by position:
	''' orientation, eleven 2-character column codes, eleven format codes, eleven 2-character width
	''' codes, the 8-character group code, the 2-character image flag, the 1-character image size,
	''' then filler. With single-digit orientation and decimal indexes, each format code is 4
	''' characters and the result is 1+22+44+22+8+2+1+15 = 115 characters long.
	''' </summary>
	Private Sub BuildString()
		' The Integer SelectedIndex is implicitly converted to text, so orientation index 1 starts
		' the string with "1".
		Dim MyStr As String = cboOrient.SelectedIndex

		'layout

		MyStr &= IIf(cboCol1.SelectedIndex = 0, "99", IIf(Len(CStr(cboCol1.SelectedIndex - 1)) = 1, "0" & cboCol1.SelectedIndex - 1, CStr(cboCol1.SelectedIndex - 1)))
		' Each slot gives "99" when "<empty>" (index 0) is chosen, otherwise the data column index
		' zero-padded to two digits. & binds looser than -, so "0" & index - 1 is "0" & (index -
		' 1); for example, index 5 gives column 4, which becomes "04", and index 12 gives "11".
		' This works only for up to 100 data columns.
		MyStr &= IIf(cboCol2.SelectedIndex = 0, "99", IIf(Len(CStr(cboCol2.SelectedIndex - 1)) = 1, "0" & cboCol2.SelectedIndex - 1, CStr(cboCol2.SelectedIndex - 1)))
		MyStr &= IIf(cboCol3.SelectedIndex = 0, "99", IIf(Len(CStr(cboCol3.SelectedIndex - 1)) = 1, "0" & cboCol3.SelectedIndex - 1, CStr(cboCol3.SelectedIndex - 1)))
		MyStr &= IIf(cboCol4.SelectedIndex = 0, "99", IIf(Len(CStr(cboCol4.SelectedIndex - 1)) = 1, "0" & cboCol4.SelectedIndex - 1, CStr(cboCol4.SelectedIndex - 1)))
		MyStr &= IIf(cboCol5.SelectedIndex = 0, "99", IIf(Len(CStr(cboCol5.SelectedIndex - 1)) = 1, "0" & cboCol5.SelectedIndex - 1, CStr(cboCol5.SelectedIndex - 1)))
		MyStr &= IIf(cboCol6.SelectedIndex = 0, "99", IIf(Len(CStr(cboCol6.SelectedIndex - 1)) = 1, "0" & cboCol6.SelectedIndex - 1, CStr(cboCol6.SelectedIndex - 1)))
		MyStr &= IIf(cboCol7.SelectedIndex = 0, "99", IIf(Len(CStr(cboCol7.SelectedIndex - 1)) = 1, "0" & cboCol7.SelectedIndex - 1, CStr(cboCol7.SelectedIndex - 1)))
		MyStr &= IIf(cboCol8.SelectedIndex = 0, "99", IIf(Len(CStr(cboCol8.SelectedIndex - 1)) = 1, "0" & cboCol8.SelectedIndex - 1, CStr(cboCol8.SelectedIndex - 1)))
		MyStr &= IIf(cboCol9.SelectedIndex = 0, "99", IIf(Len(CStr(cboCol9.SelectedIndex - 1)) = 1, "0" & cboCol9.SelectedIndex - 1, CStr(cboCol9.SelectedIndex - 1)))
		MyStr &= IIf(cboCol10.SelectedIndex = 0, "99", IIf(Len(CStr(cboCol10.SelectedIndex - 1)) = 1, "0" & cboCol10.SelectedIndex - 1, CStr(cboCol10.SelectedIndex - 1)))
		MyStr &= IIf(cboCol11.SelectedIndex = 0, "99", IIf(Len(CStr(cboCol11.SelectedIndex - 1)) = 1, "0" & cboCol11.SelectedIndex - 1, CStr(cboCol11.SelectedIndex - 1)))

		'format report script
		MyStr &= FormatCalc(cbof1, 1)
		' Each format combo yields "CNT", "SUM" or "AVG" plus the shared cboDecimal index, or
		' "XXXX" when no calculation is chosen.
		MyStr &= FormatCalc(cbof2, 1)
		MyStr &= FormatCalc(cbof3, 1)
		MyStr &= FormatCalc(cbof4, 1)
		MyStr &= FormatCalc(cbof5, 1)
		MyStr &= FormatCalc(cbof6, 1)
		MyStr &= FormatCalc(cbof7, 1)
		MyStr &= FormatCalc(cbof8, 1)
		MyStr &= FormatCalc(cbof9, 1)
		MyStr &= FormatCalc(cbof10, 1)
		MyStr &= FormatCalc(cbof11, 1)

		' Width codes depend on the position of the chosen item in the combo, not its displayed
		' value: 10 encodes as "00", 20 as "20" and 30 as "30".
		MyStr &= FormatCalc(cbow1, 2)
		MyStr &= FormatCalc(cbow2, 2)
		MyStr &= FormatCalc(cbow3, 2)
		MyStr &= FormatCalc(cbow4, 2)
		MyStr &= FormatCalc(cbow5, 2)
		MyStr &= FormatCalc(cbow6, 2)
		MyStr &= FormatCalc(cbow7, 2)
		MyStr &= FormatCalc(cbow8, 2)
		MyStr &= FormatCalc(cbow9, 2)
		MyStr &= FormatCalc(cbow10, 2)
		MyStr &= FormatCalc(cbow11, 2)

		' Always contributes 8 characters, whether or not a group box is checked.
		MyStr &= GetGroup()

		' "00" marks images on and "99" marks them off, matching the "99" used elsewhere for an
		' unused setting.
		MyStr &= IIf(cbxImages.Checked, "00", "99")
		' The image size code is always one character; with no size selected it is "0".
		MyStr &= FormatCalc(cboImageSize, 3)

		'pad out with filler
		MyStr &= "xxxxxxxxxxxxxxx"

		' The finished string is published through gvReportData and is not returned.
		gvReportData = MyStr

	End Sub

	Private Function GetGroup() As String

		' The default is used when no group box is checked.
		Dim MyStr As String = "9999XXXX"

		' Every checked box overwrites MyStr, so if several are checked the highest-numbered slot
		' wins. The code is the zero-based slot position written twice, followed by "CNT0"; slot 3
		' gives "0202CNT0". It reflects the slot, not the data column chosen in it.
		If cbxg1.Checked Then MyStr = "0000CNT0"
		If cbxg2.Checked Then MyStr = "0101CNT0"
		If cbxg3.Checked Then MyStr = "0202CNT0"
		If cbxg4.Checked Then MyStr = "0303CNT0"
		If cbxg5.Checked Then MyStr = "0404CNT0"
		If cbxg6.Checked Then MyStr = "0505CNT0"
		If cbxg7.Checked Then MyStr = "0606CNT0"
		If cbxg8.Checked Then MyStr = "0707CNT0"
		If cbxg9.Checked Then MyStr = "0808CNT0"
		If cbxg10.Checked Then MyStr = "0909CNT0"
		If cbxg11.Checked Then MyStr = "1010CNT0"

		Return MyStr

	End Function

	''' <summary>
	''' Maps a combo's SelectedIndex to a fixed code; MyType selects the table: 1 for calculation, 2
	''' for width, 3 for image size. Any other MyType returns an empty string.
	''' </summary>
	Private Function FormatCalc(ByVal Mycbo As ComboBox, ByVal MyType As Integer) As String
		Dim MyStr As String = ""

		If MyType = 1 Then
			If Mycbo.SelectedIndex = 1 Then
				' Index 0 is the "<empty>" entry added by PopulateCombos, so it falls through to
				' "XXXX" together with -1 (no selection).
				MyStr = "CNT" & cboDecimal.SelectedIndex
			ElseIf Mycbo.SelectedIndex = 2 Then
				MyStr = "SUM" & cboDecimal.SelectedIndex
			ElseIf Mycbo.SelectedIndex = 3 Then
				MyStr = "AVG" & cboDecimal.SelectedIndex
			Else
				MyStr = "XXXX"
			End If

		ElseIf MyType = 2 Then
			' Index -1 arrives here after SetExtraCombos clears a width combo's items; it falls
			' into the final branch.
			If Mycbo.SelectedIndex = 0 Then
				MyStr = "00"
			ElseIf Mycbo.SelectedIndex = 1 Then
				MyStr = "20"
			ElseIf Mycbo.SelectedIndex = 2 Then
				MyStr = "30"
			Else
				MyStr = "00" 'this can happen as a result of an orientation change
			End If

		ElseIf MyType = 3 Then
			' Index 0 gives "1" and index 1 gives "2", so the code is offset by one from the
			' index.
			If Mycbo.SelectedIndex = 0 Then
				MyStr = "1"
			ElseIf Mycbo.SelectedIndex = 1 Then
				MyStr = "2"
			Else
				MyStr = "0"  'this is because if add images selected, then a size must be chosen
			End If

		End If

		Return MyStr

	End Function

	''' <summary>
	''' Index 0 of every cbof and cboCol combo is "&lt;empty&gt;", which makes cboCol index n refer
	''' to data column n-1. BuildString, the slot handlers and the grouping handler all subtract 1
	''' because of this offset.
	''' </summary>
	Private Sub PopulateCombos()
		Dim a As Integer
		Dim i As Integer


		With Me
			' Only "<empty>" is added to the format combos here.
			.cbof1.Items.Add("<empty>")
			.cbof2.Items.Add("<empty>")
			.cbof3.Items.Add("<empty>")
			.cbof4.Items.Add("<empty>")
			.cbof5.Items.Add("<empty>")
			.cbof6.Items.Add("<empty>")
			.cbof7.Items.Add("<empty>")
			.cbof8.Items.Add("<empty>")
			.cbof9.Items.Add("<empty>")
			.cbof10.Items.Add("<empty>")
			.cbof11.Items.Add("<empty>")

			.cboCol1.Items.Add("<empty>")
			.cboCol2.Items.Add("<empty>")
			.cboCol3.Items.Add("<empty>")
			.cboCol4.Items.Add("<empty>")
			.cboCol5.Items.Add("<empty>")
			.cboCol6.Items.Add("<empty>")
			.cboCol7.Items.Add("<empty>")
			.cboCol8.Items.Add("<empty>")
			.cboCol9.Items.Add("<empty>")
			.cboCol10.Items.Add("<empty>")
			.cboCol11.Items.Add("<empty>")

			' Every column slot receives the same list in the same order, so equal SelectedIndex
			' values in two slots mean the same column. CheckColUsage relies on this.
			For a = 0 To dtData.Columns.Count - 1
				.cboCol1.Items.Add(dtData.Columns(a).ColumnName)
				.cboCol2.Items.Add(dtData.Columns(a).ColumnName)
				.cboCol3.Items.Add(dtData.Columns(a).ColumnName)
				.cboCol4.Items.Add(dtData.Columns(a).ColumnName)
				.cboCol5.Items.Add(dtData.Columns(a).ColumnName)
				.cboCol6.Items.Add(dtData.Columns(a).ColumnName)
				.cboCol7.Items.Add(dtData.Columns(a).ColumnName)
				.cboCol8.Items.Add(dtData.Columns(a).ColumnName)
				.cboCol9.Items.Add(dtData.Columns(a).ColumnName)
				.cboCol10.Items.Add(dtData.Columns(a).ColumnName)
				.cboCol11.Items.Add(dtData.Columns(a).ColumnName)

				' cboOrder gets no "<empty>" entry, so its index equals the data column index
				' directly.
				.cboOrder.Items.Add(dtData.Columns(a).ColumnName)
			Next

			' Adds 10, 20 and 30; slots 6 and 10 stop at 20.
			For a = 10 To 30 Step 10
				.cbow1.Items.Add(a)
				.cbow2.Items.Add(a)
				.cbow3.Items.Add(a)
				.cbow4.Items.Add(a)
				.cbow5.Items.Add(a)
				.cbow8.Items.Add(a)
				.cbow9.Items.Add(a)
				If a < 30 Then
					.cbow10.Items.Add(a)
					.cbow6.Items.Add(a)
				End If
			Next
			' Slots 7 and 11 start with only the 10 width; SetExtraCombos rebuilds the items of
			' slots 6 and 7 when the orientation changes.
			.cbow11.Items.Add(10)
			.cbow7.Items.Add(10)

			For i = 0 To 11
				'ugly as f@#%
				'but you can't set multiple combo boxes in a standard double looped for...next
				'so instead of bucket loads of code and having to create arrays of controls, here a looped var has to be created to represent
				'the empty values as I would have used i and +=1

				ColVal(i) = 0

			Next
			' These are the form-wide defaults that BuildString reads: orientation 0, images off,
			' and decimal index 0.
			.cboOrient.SelectedIndex = 0
			.cbxImages.Checked = False
			' -1 leaves no image size selected, so FormatCalc type 3 encodes it as "0".
			.cboImageSize.SelectedIndex = -1
			.cboDecimal.SelectedIndex = 0
		End With

	End Sub

	''' <summary>
	''' Sets every slot to its first item. This throws if PopulateCombos has not filled the combos
	''' yet. Changing a cboCol index fires its handler, which also clears that slot's format, width
	''' and group.
	''' </summary>
	Private Sub SetInitialCombos()
		With Me
			.cboCol1.SelectedIndex = 0
			.cboCol2.SelectedIndex = 0
			.cboCol3.SelectedIndex = 0
			.cboCol4.SelectedIndex = 0
			.cboCol5.SelectedIndex = 0
			.cboCol6.SelectedIndex = 0
			.cboCol7.SelectedIndex = 0
			.cboCol8.SelectedIndex = 0
			.cboCol9.SelectedIndex = 0
			.cboCol10.SelectedIndex = 0
			.cboCol11.SelectedIndex = 0

			.cbow1.SelectedIndex = 0
			.cbow2.SelectedIndex = 0
			.cbow3.SelectedIndex = 0
			.cbow4.SelectedIndex = 0
			.cbow5.SelectedIndex = 0
			.cbow6.SelectedIndex = 0
			.cbow7.SelectedIndex = 0
			.cbow8.SelectedIndex = 0
			.cbow9.SelectedIndex = 0
			.cbow10.SelectedIndex = 0
			.cbow11.SelectedIndex = 0

			.cbof1.SelectedIndex = 0
			.cbof2.SelectedIndex = 0
			.cbof3.SelectedIndex = 0
			.cbof4.SelectedIndex = 0
			.cbof5.SelectedIndex = 0
			.cbof6.SelectedIndex = 0
			.cbof7.SelectedIndex = 0
			.cbof8.SelectedIndex = 0
			.cbof9.SelectedIndex = 0
			.cbof10.SelectedIndex = 0
			.cbof11.SelectedIndex = 0

		End With

	End Sub

	''' <summary>
	''' Slots 8 to 11 are reset and enabled only for a non-zero orientation. Under orientation 0
	''' they stay on "&lt;empty&gt;", so BuildString writes "99", "XXXX" and "00" for them.
	''' </summary>
	Private Sub SetExtraCombos()
		With Me
			.cboCol8.SelectedIndex = 0
			.cboCol9.SelectedIndex = 0
			.cboCol10.SelectedIndex = 0
			.cboCol11.SelectedIndex = 0

			.cboCol8.Enabled = .cboOrient.SelectedIndex <> 0
			.cboCol9.Enabled = .cboOrient.SelectedIndex <> 0
			.cboCol10.Enabled = .cboOrient.SelectedIndex <> 0
			.cboCol11.Enabled = .cboOrient.SelectedIndex <> 0

			.cbow8.SelectedIndex = 0
			.cbow9.SelectedIndex = 0
			.cbow10.SelectedIndex = 0
			.cbow11.SelectedIndex = 0

			.cbow8.Enabled = .cboOrient.SelectedIndex <> 0
			.cbow9.Enabled = .cboOrient.SelectedIndex <> 0
			.cbow10.Enabled = .cboOrient.SelectedIndex <> 0
			.cbow11.Enabled = .cboOrient.SelectedIndex <> 0

			.cbof8.Enabled = .cboOrient.SelectedIndex <> 0
			.cbof9.Enabled = .cboOrient.SelectedIndex <> 0
			.cbof10.Enabled = .cboOrient.SelectedIndex <> 0
			.cbof11.Enabled = .cboOrient.SelectedIndex <> 0

			'change base width depending on orientation
			.cbow7.Items.Clear()
			' Clearing the items also clears the selection, so both width combos are reselected at
			' index 0 below. Otherwise FormatCalc would see -1.
			.cbow6.Items.Clear()
			' Orientation 1 allows widths 10 to 30 in slots 6 and 7. Every other orientation
			' allows only 10 in slot 7 and 10 or 20 in slot 6.
			If .cboOrient.SelectedIndex = 1 Then
				.cbow7.Items.Add(10)
				.cbow7.Items.Add(20)
				.cbow7.Items.Add(30)
				.cbow6.Items.Add(10)
				.cbow6.Items.Add(20)
				.cbow6.Items.Add(30)
			Else
				.cbow7.Items.Add(10)
				.cbow6.Items.Add(10)
				.cbow6.Items.Add(20)
			End If
			.cbow6.SelectedIndex = 0
			.cbow7.SelectedIndex = 0

			' The format combos for slots 8 to 11 are reset after the column combos, so they end
			' at "<empty>" whatever the column handlers did.
			.cbof8.SelectedIndex = 0
			.cbof9.SelectedIndex = 0
			.cbof10.SelectedIndex = 0
			.cbof11.SelectedIndex = 0

		End With
	End Sub

	''' <summary>
	''' Each column slot handler follows the same pattern. A real column that no other slot uses
	''' passes its data type to ReturnType to fill the slot's format combo. Otherwise the slot's
	''' format, width and group box are reset.
	''' </summary>
	Private Sub cboCol1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCol1.SelectedIndexChanged

		' And does not short-circuit, so CheckColUsage runs even for index 0. It returns False
		' without side effects in that case, so the result is the same.
		If cboCol1.SelectedIndex > 0 And CheckColUsage(cboCol1) = False Then
			' SelectedIndex - 1 converts the combo index to the dtData column index, because of
			' the leading "<empty>" item.
			ReturnType(dtData.Columns(cboCol1.SelectedIndex - 1).DataType, cbof1)
		Else
			' On a duplicate, CheckColUsage has already set the slot back to 0, which re-enters
			' this handler. Both the inner and the outer call then reach this reset.
			cbof1.SelectedIndex = 0
			cbow1.SelectedIndex = 0

			cbxg1.Checked = False
		End If

	End Sub

	Private Sub cboCol10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCol10.SelectedIndexChanged

		If cboCol10.SelectedIndex > 0 And CheckColUsage(cboCol10) = False Then
			ReturnType(dtData.Columns(cboCol10.SelectedIndex - 1).DataType, cbof10)
		Else
			cbof10.SelectedIndex = 0
			cbow10.SelectedIndex = 0

			cbxg10.Checked = False
		End If

	End Sub

	Private Sub cboCol11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCol11.SelectedIndexChanged

		If cboCol11.SelectedIndex > 0 And CheckColUsage(cboCol11) = False Then
			ReturnType(dtData.Columns(cboCol11.SelectedIndex - 1).DataType, cbof11)
		Else
			cbof11.SelectedIndex = 0
			cbow11.SelectedIndex = 0

			cbxg11.Checked = False
		End If

	End Sub

	Private Sub cboCol2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCol2.SelectedIndexChanged

		If cboCol2.SelectedIndex > 0 And CheckColUsage(cboCol2) = False Then
			ReturnType(dtData.Columns(cboCol2.SelectedIndex - 1).DataType, cbof2)
		Else
			cbof2.SelectedIndex = 0
			cbow2.SelectedIndex = 0

			cbxg2.Checked = False
		End If

	End Sub

	Private Sub cboCol3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCol3.SelectedIndexChanged

		If cboCol3.SelectedIndex > 0 And CheckColUsage(cboCol3) = False Then
			ReturnType(dtData.Columns(cboCol3.SelectedIndex - 1).DataType, cbof3)
		Else
			cbof3.SelectedIndex = 0
			cbow3.SelectedIndex = 0

			cbxg3.Checked = False
		End If

	End Sub

	Private Sub cboCol4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCol4.SelectedIndexChanged

		If cboCol4.SelectedIndex > 0 And CheckColUsage(cboCol4) = False Then
			ReturnType(dtData.Columns(cboCol4.SelectedIndex - 1).DataType, cbof4)
		Else
			cbof4.SelectedIndex = 0
			cbow4.SelectedIndex = 0

			cbxg4.Checked = False
		End If

	End Sub

	Private Sub cboCol5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCol5.SelectedIndexChanged

		If cboCol5.SelectedIndex > 0 And CheckColUsage(cboCol5) = False Then
			ReturnType(dtData.Columns(cboCol5.SelectedIndex - 1).DataType, cbof5)
		Else
			cbof5.SelectedIndex = 0
			cbow5.SelectedIndex = 0

			cbxg5.Checked = False
		End If

	End Sub

	Private Sub cboCol6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCol6.SelectedIndexChanged

		If cboCol6.SelectedIndex > 0 And CheckColUsage(cboCol6) = False Then
			ReturnType(dtData.Columns(cboCol6.SelectedIndex - 1).DataType, cbof6)
		Else
			cbof6.SelectedIndex = 0
			cbow6.SelectedIndex = 0

			cbxg6.Checked = False
		End If

	End Sub

	Private Sub cboCol7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCol7.SelectedIndexChanged

		If cboCol7.SelectedIndex > 0 And CheckColUsage(cboCol7) = False Then
			ReturnType(dtData.Columns(cboCol7.SelectedIndex - 1).DataType, cbof7)
		Else
			cbof7.SelectedIndex = 0
			cbow7.SelectedIndex = 0

			cbxg7.Checked = False
		End If

	End Sub

	Private Sub cboCol8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCol8.SelectedIndexChanged

		If cboCol8.SelectedIndex > 0 And CheckColUsage(cboCol8) = False Then
			ReturnType(dtData.Columns(cboCol8.SelectedIndex - 1).DataType, cbof8)
		Else
			cbof8.SelectedIndex = 0
			cbow8.SelectedIndex = 0

			cbxg8.Checked = False
		End If

	End Sub

	Private Sub cboCol9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCol9.SelectedIndexChanged

		If cboCol9.SelectedIndex > 0 And CheckColUsage(cboCol9) = False Then
			ReturnType(dtData.Columns(cboCol9.SelectedIndex - 1).DataType, cbof9)
		Else
			cbof9.SelectedIndex = 0
			cbow9.SelectedIndex = 0

			cbxg9.Checked = False
		End If

	End Sub

	''' <summary>
	''' Returns True when another slot already holds the same column, matched by equal
	''' SelectedIndex. The slot itself is excluded by comparing control names. A duplicate is
	''' reported through Msg, and the slot is forced back to "&lt;empty&gt;". Index 0 and -1 are
	''' never checked, so any number of slots may be empty.
	''' </summary>
	Private Function CheckColUsage(ByRef myCbo As ComboBox) As Boolean
		Dim Err As Boolean = False

		If myCbo.SelectedIndex > 0 Then
			' Only the first matching slot matters; the ElseIf chain stops there.
			If cboCol1.SelectedIndex = myCbo.SelectedIndex And cboCol1.Name <> myCbo.Name Then
				Err = True
			ElseIf cboCol2.SelectedIndex = myCbo.SelectedIndex And cboCol2.Name <> myCbo.Name Then
				Err = True
			ElseIf cboCol3.SelectedIndex = myCbo.SelectedIndex And cboCol3.Name <> myCbo.Name Then
				Err = True
			ElseIf cboCol4.SelectedIndex = myCbo.SelectedIndex And cboCol4.Name <> myCbo.Name Then
				Err = True
			ElseIf cboCol5.SelectedIndex = myCbo.SelectedIndex And cboCol5.Name <> myCbo.Name Then
				Err = True
			ElseIf cboCol6.SelectedIndex = myCbo.SelectedIndex And cboCol6.Name <> myCbo.Name Then
				Err = True
			ElseIf cboCol7.SelectedIndex = myCbo.SelectedIndex And cboCol7.Name <> myCbo.Name Then
				Err = True
			ElseIf cboCol8.SelectedIndex = myCbo.SelectedIndex And cboCol8.Name <> myCbo.Name Then
				Err = True
			ElseIf cboCol9.SelectedIndex = myCbo.SelectedIndex And cboCol9.Name <> myCbo.Name Then
				Err = True
			ElseIf cboCol10.SelectedIndex = myCbo.SelectedIndex And cboCol10.Name <> myCbo.Name Then
				Err = True
			ElseIf cboCol11.SelectedIndex = myCbo.SelectedIndex And cboCol11.Name <> myCbo.Name Then
				Err = True
			End If

			If Err Then
				Msg("Column name may only be used once in report.", "W", "")
				' This assignment raises the slot's SelectedIndexChanged again, and that call
				' takes the reset branch.
				myCbo.SelectedIndex = 0
			End If
		End If

		Return Err

	End Function

	''' <summary>
	''' Grouping on slot 1 is accepted only when slot 1 holds a real column.
	''' </summary>
	Private Sub cbxg1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxg1.CheckedChanged

		If cbxg1.Checked = True And cboCol1.SelectedIndex > 0 Then
			SetGroup(cbxg1)
			' Sorting follows the grouped column. cboOrder has no "<empty>" item, so the slot
			' index minus 1 selects the same column there.
			cboOrder.SelectedIndex = cboCol1.SelectedIndex - 1
			lblStGrp.Text = cboCol1.SelectedItem.ToString
		Else
			' Unchecking here raises CheckedChanged again, and that call also lands in this
			' branch. A check with no column chosen is therefore undone.
			cbxg1.Checked = False
			lblStGrp.Text = "No Grouping"
		End If

		' While grouping is on, the sort order is locked to the grouped column.
		cboOrder.Enabled = Not cbxg1.Checked

	End Sub

End Class
