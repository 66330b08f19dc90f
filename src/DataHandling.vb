''' <summary>
''' Shared helpers only; they read and write the shared table dtData, the image size globals and
''' controls on frmMain.
''' </summary>
Public Class DataHandling

  '***** 
  '   Purpose:   To identify the default value for a control based on the data type
  '   Inputs:    data type, optional column index
  '   Outputs:   default as string
  '   Revision History: 
  '       o   30 Oct 08 - created in garvinor-1
  '
  '********************************************************
  Public Shared Function GetDefaultValue(ByVal MyType As System.Type, Optional ByVal MyCol As Integer = -1) As String
    ' Types not listed, such as Single or Byte, get an empty default.
    GetDefaultValue = ""
    Select Case MyType.Name
      Case "String", "Char"
        GetDefaultValue = "-"
      Case "Double", "Integer", "Decimal", "Boolean", "Int16", "Int32", "Int64"
        GetDefaultValue = "0"
      Case "DateTime"
        ' Now is turned into text in the current culture's date format.
        GetDefaultValue = Now
    End Select

    ' The first column gets "New" instead of "-" as its text default.
    If MyCol = 0 And GetDefaultValue = "-" Then
      GetDefaultValue = "New"
    End If

  End Function

  '***** 
  '   Purpose:   To add the [Record Id] column and number the rows of the data table
  '   Inputs:    none
  '   Outputs:   none
  '   Revision History: 
  '       o   30 Oct 08 - created in garvinor-1
  '
  '********************************************************
  Public Shared Sub AddIndex()

    Dim x As Integer = 0
    ' The column is added only when it is not already last, so a repeated call renumbers the rows
    ' instead of adding another column.
    If dtData.Columns(dtData.Columns.Count - 1).ColumnName <> "Record Id" Then
      dtData.Columns.Add("Record Id")
    End If

    For x = 0 To dtData.Rows.Count - 1
      ' Ids follow the current row order from 0, and the column holds them as text.
      dtData.Rows(x)("Record Id") = x
    Next
    ' This commits the numbering so it does not leave rows marked as Modified.
    dtData.AcceptChanges()

  End Sub

  '***** 
  '   Purpose:   To fill the search operators and the hint text based on the data type
  '   Inputs:    data type, combo box, text box
  '   Outputs:   none
  '   Revision History: 
  '       o   30 Oct 08 - created in garvinor-1
  '
  '********************************************************
  Public Shared Sub SearchType(ByVal MyType As System.Type, ByRef cbx As ComboBox, ByRef txt As TextBox)

    cbx.Items.Clear()
    ' Silver marks the text as a hint rather than a value.
    txt.ForeColor = Color.Silver
    Select Case MyType.Name
      Case "String", "Char"
        cbx.Items.Add("Contains")
        cbx.Items.Add("Starts With")
        cbx.Items.Add("Ends With")
        cbx.Items.Add("Equal To")
        cbx.SelectedIndex = 0
        txt.Text = "alphanumeric value"
      ' Dates use the numeric operators; only the hint text differs.
      Case "Double", "Integer", "Decimal", "Boolean", "Int16", "Int32", "Int64", "DateTime" '01 July 08 - Double added
        If MyType.Name = "DateTime" Then
          txt.Text = "date value"
        Else
          txt.Text = "numeric value"
        End If
        cbx.Items.Add("Equal To")
        cbx.Items.Add("Greater Than")
        cbx.Items.Add("Less Than")
        cbx.SelectedIndex = 0
      Case Else
        'nothing
    End Select

  End Sub

  '***** 
  '   Purpose:   To classify the data type
  '   Inputs:    data type
  '   Outputs:   1 = text, 2 = numeric, 3 = date, 0 = other
  '   Revision History: 
  '       o   30 Oct 08 - created in garvinor-1
  '   10 Mar 09 - -14236 - change return for Boolean to Numerical
  '
  '********************************************************
  Public Shared Function ReturnType(ByVal MyType As System.Type) As Integer

    Select Case MyType.Name
      Case "String", "Char"
        Return 1
      Case "Double", "Integer", "Decimal", "Boolean", "Int16", "Int32", "Int64"
        Return 2
      Case "DateTime"
        Return 3
      ' Other types fall through and return 0.
      Case Else
        'do nothing
    End Select

  End Function

  '***** 
  '   Purpose:   To classify the data type and fill the aggregate choices
  '   Inputs:    data type, combo box
  '   Outputs:   1 = text, 2 = numeric, 3 = date, 0 = other
  '   Revision History: 
  '       o   30 Oct 08 - created in garvinor-1
  '   10 Mar 09 - -14236 - correct aggregate selection in property dialog
  '
  '********************************************************
  Public Shared Function ReturnType(ByVal MyType As System.Type, ByRef cbo As ComboBox) As Integer

    Select Case MyType.Name
      Case "String", "Char"
        cbo.Items.Clear()
        cbo.Items.Add("<empty>")
        cbo.Items.Add("Count")
        cbo.SelectedIndex = 0
        Return 1
      Case "Double", "Integer", "Decimal", "Boolean", "Int16", "Int32", "Int64" '01 July 08 - Double added
        cbo.Items.Clear()
        cbo.Items.Add("<empty>")
        cbo.Items.Add("Count")
        cbo.Items.Add("Summation")
        cbo.Items.Add("Average")
        cbo.SelectedIndex = 0
        Return 2
      Case "DateTime"
        cbo.Items.Clear()
        cbo.Items.Add("<empty>")
        cbo.SelectedIndex = 0
        Return 3
      ' Other types leave the combo as it was and return 0.
      Case Else
        'do nothing
    End Select

  End Function

  '***** 
  '   Purpose:   To identify the search hint text based on the data type
  '   Inputs:    data type
  '   Outputs:   hint as string
  '   Revision History: 
  '       o   30 Oct 08 - created in garvinor-1
  '
  '********************************************************
  Public Shared Function SearchString(ByVal MyType As System.Type) As String


    Select Case MyType.Name
      Case "String", "Char"
        Return "alphanumeric value"
      Case "Double", "Integer", "Decimal", "Boolean", "Int16", "Int32", "Int64" '01 July 08 - Double added
        Return "numeric value"
      Case "DateTime"
        Return "date value"
    End Select

    Return ""

  End Function

  '***** 
  '   Purpose:   To find the position/index based in the [Record Id] index
  '   Inputs:    table and the [Record Id] index
  '   Outputs:   Position/Index
  '   Revision History: 
  '       o   12 Jul 08 - created in garvinor-1
  '
  '********************************************************
  Public Shared Function FindIndex(ByVal dt As DataTable, ByVal MyIndex As Integer) As Integer
    ' The id is quoted because the column holds text, e.g. 7 gives [Record Id]='7'. At least one
    ' row must match, since rows(0) is read without a check.
    Dim rows() As DataRow = dt.Select("[Record Id]='" & MyIndex & "'")
    ' This is the row's current position, which can differ from its id once rows have moved.
    FindIndex = dt.Rows.IndexOf(rows(0))
  End Function

  '***** 
  '   Purpose:   To find the list view column whose text matches the name without its last 3 characters
  '   Inputs:    list view, name
  '   Outputs:   column index, -1 if not found
  '   Revision History: 
  '       o   6 Feb 09
  '
  '********************************************************
  Public Shared Function FindColIndex(ByVal lv As ListView, ByVal MyName As String) As Integer
    FindColIndex = -1
    For i As Integer = 0 To lv.Columns.Count - 1
      ' Example: "PriceABC" is matched against a column named "Price". MyName must have at least 3
      ' characters, and the first match wins.
      If lv.Columns(i).Text = Left(MyName, Len(MyName) - 3) Then
        FindColIndex = i
        Exit For
      End If
    Next
  End Function

  '***** 
  '   Purpose:   To apply the image sizes of the selected collection to the image lists
  '   Inputs:    whether to load the sizes from the settings
  '   Outputs:   none
  '   Revision History: 
  '       o   27 Mar 09
  '
  '********************************************************
  Public Shared Sub ImageSettings(ByVal MySetDefaults As Boolean)

    ' When False, the current recorded size is kept and only rescaled.
    If MySetDefaults = True Then
      ' Any other slot leaves the recorded size unchanged.
      If frmMain.GetCollectionSlot() = 0 Then
        gvImgRecWdt = AppSettings.Data.ImageWidth1
        gvImgRecHgt = AppSettings.Data.ImageHeight1
      ElseIf frmMain.GetCollectionSlot() = 1 Then
        gvImgRecWdt = AppSettings.Data.ImageWidth2
        gvImgRecHgt = AppSettings.Data.ImageHeight2
      ElseIf frmMain.GetCollectionSlot() = 2 Then
        gvImgRecWdt = AppSettings.Data.ImageWidth3
        gvImgRecHgt = AppSettings.Data.ImageHeight3
      End If
    End If

    ' This must run first, because it sets the sizes used below.
    SetImageDefaults()
    'Set the image list sizes from the computed dimensions.
    imageListLarge.ImageSize = New Size(gvImgImgWdt, gvImgImgHgt)
    imageListSmall.ImageSize = New Size(gvImgDtlWdt, gvImgDtlHgt)
    imageListLarge.ColorDepth = ColorDepth.Depth32Bit
    imageListSmall.ColorDepth = ColorDepth.Depth32Bit
    ' The image lists are detached and attached again so the list view picks up the new image
    ' size.
    frmMain.ListView1.LargeImageList = Nothing
    frmMain.ListView1.SmallImageList = Nothing
    frmMain.ListView1.LargeImageList = imageListLarge
    frmMain.ListView1.SmallImageList = imageListSmall
  End Sub

  '***** 
  '   Purpose:   To scale the image and detail sizes within their maximums
  '   Inputs:    none
  '   Outputs:   none
  '   Revision History: 
  '       o   25 Mar 09
  '
  '********************************************************
  Public Shared Sub SetImageDefaults()

    'this sub assumes that the gvImgRecWdt & gvImgRecHgt variables are already set
    If gvImgRecWdt <= gvMaxImgWdt And gvImgRecHgt <= gvMaxImgHgt Then
      gvImgImgWdt = gvImgRecWdt
      gvImgImgHgt = gvImgRecHgt
    ElseIf gvImgRecWdt >= gvImgRecHgt Then  '01 Sep 09 - Change Width to Width and Height to Height
      gvImgImgWdt = gvMaxImgWdt
      gvImgImgHgt = gvMaxImgWdt * gvImgRecHgt / gvImgRecWdt
    Else
      gvImgImgHgt = gvMaxImgHgt
      gvImgImgWdt = gvMaxImgHgt * gvImgRecWdt / gvImgRecHgt
    End If
    ' The detail size follows the same rule against its own maximums.
    If gvImgRecWdt <= gvMaxDtlWdt And gvImgRecHgt <= gvMaxDtlHgt Then
      gvImgDtlWdt = gvImgRecWdt
      gvImgDtlHgt = gvImgRecHgt
    ElseIf gvImgRecWdt >= gvImgRecHgt Then  '01 Sep 09 - Change Width to Width and Height to Height
      gvImgDtlWdt = gvMaxDtlWdt
      gvImgDtlHgt = gvMaxDtlWdt * gvImgRecHgt / gvImgRecWdt
    Else
      gvImgDtlHgt = gvMaxDtlHgt
      gvImgDtlWdt = gvMaxDtlHgt * gvImgRecWdt / gvImgRecHgt
    End If
    ' The picture box always gets the recorded size, not a scaled one.
    frmMain.pbxItem.Size = New Size(gvImgRecWdt, gvImgRecHgt)

  End Sub

End Class
