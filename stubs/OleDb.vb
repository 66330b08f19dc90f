' Stand-in for the Jet 4.0 and ACE 12.0 OLE DB Excel providers, which are Windows components that
' can't be had under Mono (whose own System.Data.OleDb is not implemented). It sits in the root
' namespace, so frmMain's OleDb.OleDbConnection and OleDb.OleDbDataAdapter bind here unchanged.
' Only the members the program calls are present; Fill hands the reading to NPOI.
Imports System.IO
Imports System.Text.RegularExpressions
Imports NPOI.SS.UserModel

Namespace OleDb

    Public Class OleDbConnection

        Friend ReadOnly DataSource As String

        ''' <summary>
        ''' Takes the workbook path from "data source='...'"; the program quotes it with a trailing
        ''' space, which is dropped.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            DataSource = Regex.Match(connectionString, "data source\s*=\s*'([^']*)'", RegexOptions.IgnoreCase).Groups(1).Value.Trim()
        End Sub

        Public Sub Close()
        End Sub

    End Class

    Public Class OleDbDataAdapter

        Private ReadOnly vSelect As String
        Private ReadOnly vConnection As OleDbConnection

        Public Sub New(ByVal selectCommand As String, ByVal connection As OleDbConnection)
            vSelect = selectCommand
            vConnection = connection
        End Sub

        ''' <summary>
        ''' Reads the sheet named in "select * from [name$]": the first row gives the column names
        ''' (F1, F2 ... where blank) and each further row a record. A column whose cells are all
        ''' numbers is Double, all dates DateTime, anything else String; empty cells are DBNull.
        ''' Returns the number of rows added.
        ''' </summary>
        Public Function Fill(ByVal dt As DataTable) As Integer

            Dim sheetName As String = Regex.Match(vSelect, "\[([^\]]*)\$\]").Groups(1).Value
            Dim book As IWorkbook
            Using fs As New FileStream(vConnection.DataSource, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                book = WorkbookFactory.Create(fs)
            End Using

            Dim sheet As ISheet = Nothing
            For i As Integer = 0 To book.NumberOfSheets - 1
                If String.Compare(book.GetSheetName(i), sheetName, True) = 0 Then sheet = book.GetSheetAt(i)
            Next
            If sheet Is Nothing Then Throw New InvalidOperationException("'" & sheetName & "$' is not a valid name. Make sure that it does not include invalid characters or punctuation and that it is not too long.")

            Dim header As IRow = sheet.GetRow(sheet.FirstRowNum)
            If header Is Nothing Then Return 0
            Dim colCount As Integer = header.LastCellNum
            Dim rows As New List(Of IRow)
            For r As Integer = sheet.FirstRowNum + 1 To sheet.LastRowNum
                Dim row As IRow = sheet.GetRow(r)
                If row IsNot Nothing AndAlso row.Cells.Exists(Function(c) CellKind(c) <> CellType.Blank) Then rows.Add(row)
            Next

            Dim names(colCount - 1) As String
            For c As Integer = 0 To colCount - 1
                Dim cell As ICell = header.GetCell(c)
                names(c) = If(cell Is Nothing OrElse cell.ToString().Trim() = "", "F" & (c + 1), cell.ToString().Trim())
                If Not dt.Columns.Contains(names(c)) Then dt.Columns.Add(names(c), ColumnType(rows, c))
            Next

            Dim formatter As New DataFormatter()
            Dim evaluator As IFormulaEvaluator = book.GetCreationHelper().CreateFormulaEvaluator()
            For Each row As IRow In rows
                Dim dr As DataRow = dt.NewRow()
                For c As Integer = 0 To colCount - 1
                    Dim cell As ICell = row.GetCell(c)
                    Dim kind As CellType = CellKind(cell)
                    If kind = CellType.Blank Then
                        dr(names(c)) = DBNull.Value
                    ElseIf dt.Columns(names(c)).DataType Is GetType(DateTime) Then
                        dr(names(c)) = cell.DateCellValue
                    ElseIf dt.Columns(names(c)).DataType Is GetType(Double) Then
                        dr(names(c)) = cell.NumericCellValue
                    ElseIf kind = CellType.String Then
                        dr(names(c)) = cell.StringCellValue
                    Else
                        dr(names(c)) = formatter.FormatCellValue(cell, evaluator)
                    End If
                Next
                dt.Rows.Add(dr)
            Next
            dt.AcceptChanges()
            Return rows.Count

        End Function

        ''' <summary>
        ''' The type a formula shows as, or Blank for a missing cell or empty text.
        ''' </summary>
        Private Shared Function CellKind(ByVal cell As ICell) As CellType
            If cell Is Nothing Then Return CellType.Blank
            Dim kind As CellType = If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
            If kind = CellType.String AndAlso cell.StringCellValue = "" Then Return CellType.Blank
            Return kind
        End Function

        Private Shared Function ColumnType(ByVal rows As List(Of IRow), ByVal col As Integer) As Type
            Dim numbers As Integer = 0
            Dim dates As Integer = 0
            Dim others As Integer = 0
            For Each row As IRow In rows
                Dim cell As ICell = row.GetCell(col)
                Select Case CellKind(cell)
                    Case CellType.Blank
                    Case CellType.Numeric
                        If DateUtil.IsCellDateFormatted(cell) Then dates += 1 Else numbers += 1
                    Case Else
                        others += 1
                End Select
            Next
            If others = 0 AndAlso dates = 0 AndAlso numbers > 0 Then Return GetType(Double)
            If others = 0 AndAlso numbers = 0 AndAlso dates > 0 Then Return GetType(DateTime)
            Return GetType(String)
        End Function

    End Class

End Namespace
