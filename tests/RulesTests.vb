Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Checks the settings store, the encryption and the shared helper functions, mostly without the
''' main window.
''' </summary>
Public Class RulesTests

    <Fact>
    Public Sub EverySettingIsWrittenEncryptedAndReadBack()
        OnUi(Sub()
                 StartClean().Close()
                 ' Collects the public static properties of every nested settings group, leaving
                 ' VersionNo out of the round trip.
                 Dim props = GetType(AppSettings).GetNestedTypes().SelectMany(Function(t) t.GetProperties(BindingFlags.Public Or BindingFlags.Static)).Where(Function(p) p.Name <> "VersionNo").ToList()
                 Dim values = Sub(shift As Integer)
                                  For k = 0 To props.Count - 1
                                      Dim p = props(k)
                                      ' Each property gets a value from its position k: booleans
                                      ' and Show names alternate "True"/"False", ConnectionType
                                      ' becomes 2000 + k, strings become "value k", and the rest
                                      ' take k; for k = 3, shift 0 gives "value 3" and shift 1
                                      ' gives "value 4", so every value differs between the two
                                      ' passes.
                                      Dim v As Object = If(p.PropertyType Is GetType(Boolean) Or p.Name.StartsWith("Show"), CStr((k + shift) Mod 2 = 0),
                                                        If(p.Name = "ConnectionType", CStr(2000 + k + shift),
                                                        If(p.PropertyType Is GetType(String), "value " & (k + shift), CObj(k + shift))))
                                      ' ChangeType turns each string or integer into the
                                      ' property's own type.
                                      p.SetValue(Nothing, Convert.ChangeType(v, p.PropertyType))
                                  Next
                              End Sub
                 values(0)
                 Dim written = props.Select(Function(p) CStr(p.GetValue(Nothing))).ToList()
                 Assert.True(AppSettings.WriteXML())
                 ' No "value " text may appear in system.xml, so every string setting must be
                 ' written encrypted.
                 Assert.DoesNotContain("value ", File.ReadAllText(Folder & "system.xml"))
                 values(1)
                 ' Reading the file must overwrite the shifted values with the ones written
                 ' before.
                 Assert.True(AppSettings.GetXML("10001218"))
                 Assert.Equal(written, props.Select(Function(p) CStr(p.GetValue(Nothing))))
                 ' 38 properties besides VersionNo; a setting added or removed changes this count.
                 Assert.Equal(38, written.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub EncryptionRoundTripsAndBadTextDecryptsToMinusOne()
        Dim text = "C:\data\Ünïcode – 10001218"
        ' Encryption gives the same output for the same input, so encrypted values can be compared
        ' directly.
        Assert.Equal(Security.encrypt(text), Security.encrypt(text))
        Assert.NotEqual(text, Security.encrypt(text))
        Assert.Equal(text, Security.decrypt(Security.encrypt(text)))
        Assert.Equal("", Security.decrypt(""))
        ' Input that is not Base64 decrypts to "-1" instead of throwing.
        Assert.Equal("-1", Security.decrypt("not base64!"))
    End Sub

    <Fact>
    Public Sub FileNamesPathsDatesAndVersions()
        ' Both \ and / count as separators, False drops the extension, and a name with no
        ' separator gives "".
        Assert.Equal({"pic.jpg", "pic", "books", ""}, {Functions.ExtractFileName("C:\a\pic.jpg", True), Functions.ExtractFileName("/x\data\pic.jpg", False), Functions.ExtractFileName("/home/books/books.xls", False), Functions.ExtractFileName("pic.jpg", True)})
        ' The path keeps its trailing separator and is empty when there is none.
        Assert.Equal({"C:\a\", "/home/books/", ""}, {Functions.ExtractPathName("C:\a\pic.jpg"), Functions.ExtractPathName("/home/books/books.xls"), Functions.ExtractPathName("pic.jpg")})
        ' The default format is dd-MMM-yyyy; True adds 24-hour HH:mm:ss (2:07 PM gives 14:07:09);
        ' a given format replaces both.
        Assert.Equal({"05-Mar-2024", "05-Mar-2024 14:07:09", "2024"}, {Functions.FDate(#3/5/2024 2:07:09 PM#), Functions.FDate(#3/5/2024 2:07:09 PM#, True), Functions.FDate(#3/5/2024#, False, "yyyy")})
        Dim stamp = Functions.GenerateFileName()
        ' Four year digits, a capitalised three-letter month, then eight digits.
        Assert.Matches("^\d{4}[A-Z][a-z]{2}\d{8}$", stamp)
        Assert.Equal(Now.Year.ToString(), stamp.Substring(0, 4))
        Assert.Equal("0.1.2.18", Functions.GetVersionString(CStr(gvVersionNo)))
        Assert.False(Functions.IsNull(#3/5/2024#))
        ' Under the culture that frmMain_Load sets.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Assert.Equal(#12/31/9998#, Functions.GetEmptyDate())
        Finally
            ' Restored in Finally, so a failed assert does not leave en-US on the thread for later
            ' tests.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub DefaultValuesFollowTheColumnType()
        ' For String, 0 gives "New" and no argument gives "-"; Double gives "0", Boolean "0" and
        ' Single "".
        Assert.Equal({"New", "-", "0", "0", ""}, {DataHandling.GetDefaultValue(GetType(String), 0), DataHandling.GetDefaultValue(GetType(String)), DataHandling.GetDefaultValue(GetType(Double), 0), DataHandling.GetDefaultValue(GetType(Boolean)), DataHandling.GetDefaultValue(GetType(Single))})
        ' Dates default to the current time, checked within a minute either way.
        Assert.InRange(CDate(DataHandling.GetDefaultValue(GetType(Date))), Now.AddMinutes(-1), Now.AddMinutes(1))
    End Sub

    <Fact>
    Public Sub ImageSizesScaleWithinTheirMaximumsKeepingTheShape()
        OnUi(Sub()
                 ' Sets the record image size, then reads the derived list, detail and picture-box
                 ' sizes.
                 Dim sizes = Function(w As Integer, h As Integer) As Integer()
                                 gvImgRecWdt = w
                                 gvImgRecHgt = h
                                 DataHandling.SetImageDefaults()
                                 Return {gvImgImgWdt, gvImgImgHgt, gvImgDtlWdt, gvImgDtlHgt, Main().pbxItem.Width, Main().pbxItem.Height}
                             End Function
                 Assert.Equal({30, 20, 30, 20, 30, 20}, sizes(30, 20))
                 ' 200 x 100 keeps its 2:1 shape: 120 x 60 in the list, 40 x 20 in detail, 200 x
                 ' 100 in the box.
                 Assert.Equal({120, 60, 40, 20, 200, 100}, sizes(200, 100))
                 ' The tall 100 x 300 becomes 40 x 120, then 13 x 40 (a third of 40, truncated),
                 ' and 100 x 300 in the box.
                 Assert.Equal({40, 120, 13, 40, 100, 300}, sizes(100, 300))
             End Sub)
    End Sub

    <Fact>
    Public Sub RecordIdsAndColumnNamesAreFoundWhereTheyNowStand()
        Dim dt As New DataTable
        dt.Columns.Add("Title")
        dt.Columns.Add("Record Id")
        ' Ids are added out of order, so id 0 is found at row 1 and id 2 at row 0.
        For Each id In {"2", "0", "1"}
            dt.Rows.Add("t" & id, id)
        Next
        Assert.Equal({1, 2, 0}, {DataHandling.FindIndex(dt, 0), DataHandling.FindIndex(dt, 1), DataHandling.FindIndex(dt, 2)})
        Dim lv As New ListView
        lv.Columns.Add("Title")
        lv.Columns.Add("Year")
        ' The name is passed with a trailing " : ", and a title with no matching column gives -1.
        Assert.Equal({1, -1}, {DataHandling.FindColIndex(lv, "Year : "), DataHandling.FindColIndex(lv, "Genre : ")})
    End Sub

End Class
