Imports System.Data
Imports System.Runtime.CompilerServices

Public Class ListViewTools

	''' <summary>
	''' Column 0 is the item text, so subitems start at column 1. The image and link columns are
	''' added only when shown, so subitems stay aligned with the visible columns. DBNull shows as
	''' "-".
	''' </summary>
	Public Shared Sub AddItemToList(ByRef MyView As ListView, ByVal MyCnt As Integer, ByVal MyInt As Integer, ByVal dr As DataRow)
		Dim I As Integer
		For I = 1 To MyCnt - 1
			If I <> IntImageCol And I <> IntWeblinkCol Then
				MyView.Items(MyInt).SubItems.Add(IIf(dr(I) Is DBNull.Value, "-", dr(I)))
			ElseIf AppSettings.Environment.ShowImageColumn And I = IntImageCol Then
				MyView.Items(MyInt).SubItems.Add(IIf(dr(I) Is DBNull.Value, "-", dr(I)))
			ElseIf AppSettings.Environment.ShowLinkColumn And I = IntWeblinkCol Then
				MyView.Items(MyInt).SubItems.Add(IIf(dr(I) Is DBNull.Value, "-", dr(I)))
			End If
		Next
	End Sub

	''' <summary>
	''' Both lists always get one image per call, so large and small image indexes stay equal. A
	''' failed load or no image column uses the placeholder bitmap and recorded size.
	''' </summary>
	Public Shared Sub AddImageToList(ByRef imlLarge As ImageList, ByRef imlSmall As ImageList, ByVal ImageName As String)
		If IntImageCol > -1 Then
			Try
				' A copy, so the file is closed once it is read.
				Using img As Image = Bitmap.FromFile(Replace(frmMain.GetImagePath & "\" & ImageName, "\", IO.Path.DirectorySeparatorChar))
					mBitmap = New Bitmap(img)
				End Using
				gvImgLoadW = mBitmap.Size.Width
				gvImgLoadH = mBitmap.Size.Height
				imlLarge.Images.Add(mBitmap)
				imlSmall.Images.Add(mBitmap)
			Catch
				gvImgLoadW = gvImgRecWdt
				gvImgLoadH = gvImgRecHgt
				imlLarge.Images.Add(oBitmap)
				imlSmall.Images.Add(oBitmap)
			End Try
		Else
			gvImgLoadW = gvImgRecWdt
			gvImgLoadH = gvImgRecHgt
			imlLarge.Images.Add(oBitmap)
			imlSmall.Images.Add(oBitmap)
		End If
	End Sub

	''' <summary>
	''' Compares the id with the last column's subitem text. Returns -1 when nothing matches or the
	''' conversion fails.
	''' </summary>
	Public Shared Function FindIndex(ByRef MyView As ListView, ByVal MyFindThisId As Integer) As Integer
		'========================================================================
		Dim I As Integer
		Dim MyNum As Integer = -1
		Dim J As Integer = MyView.Columns.Count - 1
		Try
			For I = 0 To MyView.Items.Count - 1
				If MyFindThisId = CInt(MyView.Items.Item(I).SubItems(J).Text) Then
					MyNum = I
					Exit For
				End If
			Next
		Catch itm As ArgumentException
			MyNum = I
		Catch ex As Exception
			MyNum = -1
		End Try
		Return MyNum
	End Function

	Public Shared Sub RefreshList(ByRef ListView As ListView, Optional ByVal blnSearch As Boolean = False)
		ListView.View = View.Details
		ListView.Sorting = SortOrder.None
		ListView.Items.Clear()
		If blnSearch = False Then
			' A search keeps the existing columns and only clears the items.
			ListView.Columns.Clear()
		End If
		ListView.Groups.Clear()
	End Sub

	Public Shared Function AddRecord(ByRef MyView As ListView, ByRef MyDt As DataTable, ByRef IndexCount As Integer, ByRef ImgListLrg As ImageList, ByRef ImgListSml As ImageList) As Integer
		'===============================================================================================================================================
		Dim dr As DataRow = dtData.NewRow()
		' The placeholder is added first so Images.Count - 1 is the new record's image index,
		' which is stored in the last data column.
		ImgListLrg.Images.Add(oBitmap)
		ImgListSml.Images.Add(oBitmap)
		dr(0) = DataHandling.GetDefaultValue(dtData.Columns(0).DataType, 0) & CStr(IndexCount + 1)
		Dim I As Integer
		For I = 1 To dtData.Columns.Count - 1
			If I = dtData.Columns.Count - 1 Then
				dr(I) = CStr(ImgListLrg.Images.Count - 1)
			Else
				dr(I) = DataHandling.GetDefaultValue(dtData.Columns(I).DataType, -1)
			End If
		Next
		dtData.Rows.Add(dr)
		' After AcceptChanges the new row is Unchanged.
		dtData.AcceptChanges()
		MyView.Items.Add(CStr(dr(0)), ImgListLrg.Images.Count - 1)
		Dim MyNum As Integer = FindIndex(MyView, ImgListLrg.Images.Count - 1)
		AddItemToList(MyView, dtData.Columns.Count, MyNum, dr)
		' The last subitem holds IndexCount, the record id that FindIndex and DeleteRecord read.
		MyView.Items(MyNum).SubItems.Add(CStr(IndexCount))
		IndexCount += 1
		Return MyNum
	End Function

	''' <summary>
	''' Needs a selected item, since SelectedIndices(0) is read without a check. Nothing changes if
	''' the user declines the prompt.
	''' </summary>
	Public Shared Sub DeleteRecord(ByVal MyView As ListView, ByRef dt As DataTable, ByRef dtS As DataTable)
		If Not Messages.BeforeDelete("") Then Exit Sub
		Dim selectedIndex As Integer = MyView.SelectedIndices(0)
		Dim DeleteRecordId As Integer = CInt(MyView.Items(selectedIndex).SubItems(MyView.Columns.Count - 1).Text)
		MyView.Items(selectedIndex).Remove()
		dt.Rows(DataHandling.FindIndex(dt, DeleteRecordId)).Delete()
		' After Delete, AcceptChanges removes the row from the table at once.
		dt.AcceptChanges()
		' The second table is optional and is only touched when it has rows.
		If Not dtS Is Nothing AndAlso dtS.Rows.Count > 0 Then
			dtS.Rows(DataHandling.FindIndex(dtS, DeleteRecordId)).Delete()
			dtS.AcceptChanges()
		End If
		Messages.AfterDelete("")
	End Sub

End Class
