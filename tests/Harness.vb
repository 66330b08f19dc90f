Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports NPOI.HSSF.UserModel

''' <summary>
''' Runs each test on a thread of its own, so the test starts a program of its own (My.Forms keeps
''' one frmMain a thread), answers its message boxes and dialogs, and writes the collection it loads.
''' </summary>
Friend Module Harness

    ''' <summary>Buttons to press on the next message boxes, in turn; the last one (OK or No) when empty.</summary>
    Public ReadOnly Answers As New Queue(Of String)
    ''' <summary>The text of every message box shown, in turn.</summary>
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly Pending As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private Failure As ExceptionDispatchInfo
    ''' <summary>The program's shared state as a new process has it, put back at each start.</summary>
    Private ReadOnly Initial As List(Of KeyValuePair(Of FieldInfo, Object)) =
        (From t In {GetType(AppSettings), GetType(modDeclarations)}
         From fi In t.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
         Where Not fi.IsLiteral AndAlso Not fi.IsInitOnly
         Select New KeyValuePair(Of FieldInfo, Object)(fi, fi.GetValue(Nothing))).ToList()

    Public ReadOnly Property Folder As String
        Get
            Return AppSettings.GetCurrentFolder()
        End Get
    End Property

    Public Sub OnUi(ByVal body As Action)
        Dim err As ExceptionDispatchInfo = Nothing
        ' As My.Application does for the program (EnableVisualStyles).
        Application.EnableVisualStyles()
        Answers.Clear()
        Seen.Clear()
        Pending.Clear()
        Failure = Nothing
        Dim t As New Thread(
            Sub()
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler timer.Tick, AddressOf AnswerDialogs
                ' An exception no handler catches ends the program: here it fails the test.
                AddHandler Application.ThreadException, Sub(sender, e) Failure = If(Failure, ExceptionDispatchInfo.Capture(e.Exception))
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
        Assert.True(t.Join(120000), "the test did not end")
        If Failure IsNot Nothing Then Failure.Throw()
        If err IsNot Nothing Then err.Throw()
    End Sub

    ''' <summary>
    ''' Runs act on the next dialog of type T once it shows, from the dialog's own message loop; a
    ''' failure closes the dialog and fails the test.
    ''' </summary>
    Public Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        Pending.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) act(CType(f, T))))
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Seen.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                Dim buttons = f.Controls.OfType(Of Button)().ToList()
                Dim want As String = If(Answers.Count > 0, Answers.Dequeue(), buttons.Last().Text)
                buttons.First(Function(b) b.Text = want).PerformClick()
                Continue For
            End If
            Dim entry = Pending.FirstOrDefault(Function(p) p.Key Is f.GetType())
            If entry.Key Is Nothing Then Continue For
            Pending.Remove(entry)
            f.BeginInvoke(New MethodInvoker(
                Sub()
                    Try
                        entry.Value.Invoke(f)
                    Catch ex As Exception
                        Failure = ExceptionDispatchInfo.Capture(ex)
                        f.Close()
                    End Try
                End Sub))
        Next
    End Sub

    ''' <summary>Raises a control's event as the user's action does, through its On... method.</summary>
    Public Sub Raise(ByVal target As Control, ByVal name As String, ByVal e As EventArgs)
        target.GetType().GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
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

    ''' <summary>Starts the program as a new process does.</summary>
    Public Function Start() As frmMain
        For Each field In Initial
            field.Key.SetValue(Nothing, field.Value)
        Next
        thisThread = Thread.CurrentThread
        originalCulture = thisThread.CurrentCulture
        Main().Show()
        Application.DoEvents()
        Return Main()
    End Function

    ''' <summary>
    ''' Writes the collection of the first start, data\movies\movies.xls: Title (text), Year
    ''' (number), Released (date), Genre, Image Name and Weblink. Of the three pictures named, the
    ''' image folder holds Alien's (red) and Brazil's (blue), 64 x 48.
    ''' </summary>
    Public Sub WriteMovies()
        Dim dir As String = Folder & "data/movies/"
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        WriteSheet(dir & "movies.xls", {
            New Object() {"Title", "Year", "Released", "Genre", "Image Name", "Weblink"},
            New Object() {"Alien", 1979, #5/25/1979#, "Horror", "alien.png", "http://example.org/alien"},
            New Object() {"Amadeus", 1984, #9/19/1984#, "Drama", "amadeus.png", Nothing},
            New Object() {"Casablanca", 1942, #11/26/1942#, "Drama", Nothing, Nothing},
            New Object() {"Brazil", 1985, #2/20/1985#, "Comedy", "brazil.png", "none"}})
        For Each pic In {New KeyValuePair(Of String, Color)("alien.png", Color.Red), New KeyValuePair(Of String, Color)("brazil.png", Color.Blue)}
            Using bmp As New Bitmap(64, 48)
                Graphics.FromImage(bmp).Clear(pic.Value)
                bmp.Save(dir & pic.Key)
            End Using
        Next
    End Sub

    ''' <summary>Writes rows (text, whole numbers, dates; Nothing leaves a cell empty) as Sheet1 of an .xls.</summary>
    Public Sub WriteSheet(ByVal path As String, ByVal rows As Object()())
        Dim book As New HSSFWorkbook
        Dim sheet = book.CreateSheet("Sheet1")
        Dim dates = book.CreateCellStyle()
        dates.DataFormat = book.CreateDataFormat().GetFormat("dd-mmm-yyyy")
        For r As Integer = 0 To rows.Length - 1
            Dim row = sheet.CreateRow(r)
            For c As Integer = 0 To rows(r).Length - 1
                Dim v As Object = rows(r)(c)
                If TypeOf v Is String Then row.CreateCell(c).SetCellValue(CStr(v))
                If TypeOf v Is Integer Then row.CreateCell(c).SetCellValue(CDbl(v))
                If TypeOf v Is Date Then
                    row.CreateCell(c).SetCellValue(CDate(v))
                    row.GetCell(c).CellStyle = dates
                End If
            Next
        Next
        Using fs As New FileStream(path, FileMode.Create)
            book.Write(fs)
        End Using
    End Sub

    ''' <summary>Starts clean with the movies collection written, and loads it.</summary>
    Public Function LoadMovies() As frmMain
        WriteMovies()
        Dim f As frmMain = StartClean()
        f.xbLoad.btn.PerformClick()
        f.btnLoadOk.PerformClick()
        Application.DoEvents()
        Return f
    End Function

    Public Function Item(ByVal f As frmMain, ByVal title As String) As ListViewItem
        Return f.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = title)
    End Function

    ''' <summary>Opens a record's view with a double-click on it.</summary>
    Public Sub ShowRecord(ByVal f As frmMain, ByVal title As String)
        Item(f, title).Selected = True
        Raise(f.ListView1, "DoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>Edits a field of the record shown: double-click, type, leave the box.</summary>
    Public Sub EditField(ByVal f As frmMain, ByVal index As Integer, ByVal text As String)
        f.lbxItem.SelectedIndex = index
        Raise(f.lbxItem, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 10, 10, 0))
        f.txtItem.Text = text
        f.lbxItem.Focus()
    End Sub

    ''' <summary>The group headers in list order, and each record's group.</summary>
    Public Function Groups(ByVal f As frmMain) As String
        Return String.Join(",", f.ListView1.Groups.Cast(Of ListViewGroup).Select(Function(g) g.Header & "=" & String.Join("+", g.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s))))
    End Function

End Module
