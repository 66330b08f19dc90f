Imports System.IO

''' <summary>
''' Shared helpers that write a whole report table to a file, column names first and then one line
''' or row for each record. Each call replaces what the file held.
''' </summary>
Public Class Export

    Public Shared Sub ExportCSV(ByVal dt As DataTable, ByVal MyFile As String)
        WriteDelimited(dt, MyFile, ",", True)
    End Sub

    Public Shared Sub ExportText(ByVal dt As DataTable, ByVal MyFile As String)
        WriteDelimited(dt, MyFile, vbTab, False)
    End Sub

    Public Shared Sub ExportXML(ByVal dt As DataTable, ByVal MyFile As String)
        dt.WriteXml(MyFile)
    End Sub

    Public Shared Sub ExportHTML(ByVal dt As DataTable, ByVal MyFile As String)
        Using sw As New StreamWriter(MyFile, False)
            sw.WriteLine("<html><head><title>" & Net.WebUtility.HtmlEncode(dt.TableName) & "</title></head><body>")
            sw.WriteLine("<table border=""1"">")
            sw.Write("<tr>")
            For Each dc As DataColumn In dt.Columns
                sw.Write("<th>" & Net.WebUtility.HtmlEncode(dc.ColumnName) & "</th>")
            Next
            sw.WriteLine("</tr>")
            For Each dr As DataRow In dt.Rows
                sw.Write("<tr>")
                For Each dc As DataColumn In dt.Columns
                    sw.Write("<td>" & Net.WebUtility.HtmlEncode(CStr(IIf(dr(dc) Is DBNull.Value, "", dr(dc)))) & "</td>")
                Next
                sw.WriteLine("</tr>")
            Next
            sw.WriteLine("</table></body></html>")
        End Using
    End Sub

    ''' <summary>
    ''' With MyQuote a value holding the separator, a quote or a line break is quoted, and its quotes
    ''' are doubled: a,"b" becomes "a,""b""".
    ''' </summary>
    Private Shared Sub WriteDelimited(ByVal dt As DataTable, ByVal MyFile As String, ByVal MySep As String, ByVal MyQuote As Boolean)
        Using sw As New StreamWriter(MyFile, False)
            Dim fields As New List(Of String)
            For Each dc As DataColumn In dt.Columns
                fields.Add(dc.ColumnName)
            Next
            sw.WriteLine(JoinFields(fields, MySep, MyQuote))
            For Each dr As DataRow In dt.Rows
                fields.Clear()
                For Each dc As DataColumn In dt.Columns
                    fields.Add(CStr(IIf(dr(dc) Is DBNull.Value, "", dr(dc))))
                Next
                sw.WriteLine(JoinFields(fields, MySep, MyQuote))
            Next
        End Using
    End Sub

    Private Shared Function JoinFields(ByVal fields As List(Of String), ByVal MySep As String, ByVal MyQuote As Boolean) As String
        For i As Integer = 0 To fields.Count - 1
            If MyQuote AndAlso fields(i).IndexOfAny((MySep & """" & vbCr & vbLf).ToCharArray) >= 0 Then
                fields(i) = """" & fields(i).Replace("""", """""") & """"
            End If
        Next
        Return String.Join(MySep, fields)
    End Function

End Class
