Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports NPOI.HSSF.UserModel

''' <summary>
''' Runs each test on a thread of its own, so the test starts a program of its own (My.Forms keeps
''' one frmMain a thread), answers its message boxes, and writes the collections it loads.
''' </summary>
Friend Module Harness

    ''' <summary>Buttons to press on the next message boxes, in turn; OK when empty.</summary>
    Public ReadOnly Answers As New Queue(Of String)
    ''' <summary>The text of every message box shown, in turn.</summary>
    Public ReadOnly Seen As New List(Of String)

    Public ReadOnly Property Folder As String
        Get
            Return AppSettings.GetCurrentFolder()
        End Get
    End Property

    Public Sub OnUi(ByVal body As Action)
        Dim err As ExceptionDispatchInfo = Nothing
        Answers.Clear()
        Seen.Clear()
        Dim t As New Thread(
            Sub()
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler timer.Tick, AddressOf AnswerBoxes
                timer.Start()
                Try
                    body()
                Catch ex As Exception
                    err = ExceptionDispatchInfo.Capture(ex)
                Finally
                    timer.Dispose()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        f.Dispose()
                    Next
                End Try
            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If err IsNot Nothing Then err.Throw()
    End Sub

    Private Sub AnswerBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
            Seen.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
            Dim want As String = If(Answers.Count > 0, Answers.Dequeue(), "OK")
            f.Controls.OfType(Of Button)().First(Function(b) b.Text = want).PerformClick()
        Next
    End Sub

    ''' <summary>The program's main window, the default instance the program itself uses.</summary>
    Public Function Main() As frmMain
        Return garvinor.My.MyProject.Forms.frmMain
    End Function

    ''' <summary>Starts the program on a folder without settings, as a first start.</summary>
    Public Function StartClean() As frmMain
        If File.Exists(Folder & "system.xml") Then File.Delete(Folder & "system.xml")
        If Directory.Exists(Folder & "backup") Then Directory.Delete(Folder & "backup", True)
        Return Start()
    End Function

    Public Function Start() As frmMain
        Main().Show()
        Application.DoEvents()
        Return Main()
    End Function

    ''' <summary>
    ''' Writes the movies collection of the first start, data\movies\movies.xls: Title (text),
    ''' Year (number), Released (date), Image Name and Weblink, with a picture for Alien and Brazil.
    ''' </summary>
    Public Sub WriteMovies()
        Dim dir As String = Folder & "data/movies/"
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        Dim book As New HSSFWorkbook
        Dim sheet = book.CreateSheet("Sheet1")
        Dim dates = book.CreateCellStyle()
        dates.DataFormat = book.CreateDataFormat().GetFormat("dd-mmm-yyyy")
        Dim rows As Object()() = {
            New Object() {"Title", "Year", "Released", "Image Name", "Weblink"},
            New Object() {"Alien", 1979, #5/25/1979#, "alien.png", "http://example.org/alien"},
            New Object() {"Brazil", 1985, #2/20/1985#, "brazil.png", "none"},
            New Object() {"Amadeus", 1984, #9/19/1984#, "amadeus.png", Nothing},
            New Object() {"Casablanca", 1942, #11/26/1942#, Nothing, Nothing}}
        For r As Integer = 0 To rows.Length - 1
            Dim row = sheet.CreateRow(r)
            For c As Integer = 0 To 4
                Dim v As Object = rows(r)(c)
                If TypeOf v Is String Then row.CreateCell(c).SetCellValue(CStr(v))
                If TypeOf v Is Integer Then row.CreateCell(c).SetCellValue(CDbl(v))
                If TypeOf v Is Date Then
                    row.CreateCell(c).SetCellValue(CDate(v))
                    row.GetCell(c).CellStyle = dates
                End If
            Next
        Next
        Using fs As New FileStream(dir & "movies.xls", FileMode.Create)
            book.Write(fs)
        End Using
        For Each name As String In {"alien.png", "brazil.png"}
            Using pic As New Bitmap(120, 90)
                pic.Save(dir & name)
            End Using
        Next
    End Sub

    ''' <summary>Starts clean with the movies collection written, and loads it.</summary>
    Public Function LoadMovies() As frmMain
        WriteMovies()
        Dim f As frmMain = StartClean()
        f.xbLoad.btn.PerformClick()
        f.btnLoadOk.PerformClick()
        Return f
    End Function

End Module
