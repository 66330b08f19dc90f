' Stand-in for Excel automation, the "Excel.Application" COM server, which can't be had under Mono.
' CreateObject("Excel.Application") makes this class here through its ProgId, so frmMain.SaveData
' runs unchanged. Only the members SaveData calls late-bound are present; the writing is handed to
' NPOI, and SaveAs writes an Excel 97-2003 .xls.
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

<ProgId("Excel.Application")>
Public Class ExcelApplication

    Public ReadOnly Property Workbooks As New ExcelWorkbooks

    Public Sub Quit()
    End Sub

End Class

Public Class ExcelWorkbooks

    ''' <summary>
    ''' A new workbook holds one sheet named Sheet1, the name the load reads.
    ''' </summary>
    Public Function Add() As ExcelWorkbook
        Return New ExcelWorkbook
    End Function

End Class

Public Class ExcelWorkbook

    Private ReadOnly vBook As New HSSFWorkbook
    Private ReadOnly vDateStyle As ICellStyle = vBook.CreateCellStyle()

    Public Sub New()
        vBook.CreateSheet("Sheet1")
        vDateStyle.DataFormat = vBook.CreateDataFormat().GetFormat("dd-mmm-yyyy")
    End Sub

    ''' <summary>
    ''' Index is 1-based, as in Excel.
    ''' </summary>
    Public Function Worksheets(ByVal index As Integer) As ExcelWorksheet
        Return New ExcelWorksheet(vBook.GetSheetAt(index - 1), vDateStyle)
    End Function

    Public Sub SaveAs(ByVal path As String)
        Using fs As New FileStream(path, FileMode.Create, FileAccess.Write)
            vBook.Write(fs)
        End Using
    End Sub

    Public Sub Close(ByVal saveChanges As Boolean)
        vBook.Close()
    End Sub

End Class

Public Class ExcelWorksheet

    Private ReadOnly vSheet As ISheet
    Private ReadOnly vDateStyle As ICellStyle

    Public Sub New(ByVal sheet As ISheet, ByVal dateStyle As ICellStyle)
        vSheet = sheet
        vDateStyle = dateStyle
    End Sub

    ''' <summary>
    ''' An A1-style address of one cell or a block, such as "A2" or "A1:E1".
    ''' </summary>
    Public Function Range(ByVal address As String) As ExcelRange
        Dim area As CellRangeAddress = CellRangeAddress.ValueOf(address)
        Return New ExcelRange(vSheet, vDateStyle, area.FirstRow, area.FirstColumn, area.LastRow - area.FirstRow + 1, area.LastColumn - area.FirstColumn + 1)
    End Function

End Class

Public Class ExcelRange

    Private ReadOnly vSheet As ISheet
    Private ReadOnly vDateStyle As ICellStyle
    Private ReadOnly vRow, vCol, vRows, vCols As Integer

    Public Sub New(ByVal sheet As ISheet, ByVal dateStyle As ICellStyle, ByVal row As Integer, ByVal col As Integer, ByVal rows As Integer, ByVal cols As Integer)
        vSheet = sheet
        vDateStyle = dateStyle
        vRow = row
        vCol = col
        vRows = rows
        vCols = cols
    End Sub

    ''' <summary>
    ''' The same top left cell, spanning rows by cols.
    ''' </summary>
    Public Function Resize(ByVal rows As Integer, ByVal cols As Integer) As ExcelRange
        Return New ExcelRange(vSheet, vDateStyle, vRow, vCol, rows, cols)
    End Function

    ''' <summary>
    ''' Takes a 1-D array, written across each row of the range, or a 2-D array (rows, columns)
    ''' laid over it. Numbers stay numeric cells, dates become date cells and DBNull leaves the
    ''' cell empty.
    ''' </summary>
    Public WriteOnly Property Value As Object
        Set(ByVal values As Object)
            Dim arr As Array = CType(values, Array)
            For r As Integer = 0 To vRows - 1
                Dim row As IRow = If(vSheet.GetRow(vRow + r), vSheet.CreateRow(vRow + r))
                For c As Integer = 0 To vCols - 1
                    If arr.Rank = 1 Then
                        If c < arr.Length Then SetCell(row.CreateCell(vCol + c), arr.GetValue(c))
                    ElseIf r <= arr.GetUpperBound(0) AndAlso c <= arr.GetUpperBound(1) Then
                        SetCell(row.CreateCell(vCol + c), arr.GetValue(r, c))
                    End If
                Next
            Next
        End Set
    End Property

    Private Sub SetCell(ByVal cell As ICell, ByVal item As Object)
        If item Is Nothing OrElse item Is DBNull.Value Then
            cell.SetBlank()
        ElseIf TypeOf item Is Date Then
            cell.SetCellValue(CDate(item))
            cell.CellStyle = vDateStyle
        ElseIf TypeOf item Is Boolean Then
            cell.SetCellValue(CBool(item))
        ElseIf TypeOf item Is String Then
            cell.SetCellValue(CStr(item))
        ElseIf IsNumeric(item) Then
            cell.SetCellValue(CDbl(item))
        Else
            cell.SetCellValue(item.ToString())
        End If
    End Sub

End Class
