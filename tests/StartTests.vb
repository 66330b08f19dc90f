''' <summary>
''' Checks start-up end to end: a clean first start that writes the encrypted settings file, a later
''' start that reads it back, the upgrade of an older settings file, and exit putting back the
''' thread culture. The first test also launches the built program as its own process and waits for
''' its window title.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstStartWritesEncryptedSettingsAndLaterStartReadsThem()
        OnUi(Sub()
                 Dim f = StartClean()
                 Assert.True(Directory.Exists(Folder & "backup"))
                 Dim doc As New Xml.XmlDocument
                 doc.Load(Folder & "system.xml")
                 ' The plain collection name must appear nowhere in the file, yet its attribute
                 ' decrypts back to it.
                 Assert.DoesNotContain("movies", doc.OuterXml)
                 Assert.Equal("movies", Security.decrypt(doc.SelectSingleNode("//data/@collection_Name1").Value))
                 Assert.True(f.xbSet.Enabled)
                 ' With no collection loaded, only Settings is enabled.
                 Assert.False(f.xbSave.Enabled Or f.xbAdd.Enabled Or f.xbDelete.Enabled Or f.xbSearch.Enabled Or f.xbFull.Enabled Or f.xbVimg.Enabled Or f.xbVdtl.Enabled Or f.xbRpt.Enabled)
                 f.Close()
             End Sub)
        OnUi(Sub()
                 ' The in-memory value is changed before Start, so the assert shows that it was
                 ' reloaded from system.xml.
                 AppSettings.Data.CollectionName1 = "changed"
                 Dim f = Start()
                 Assert.Equal("movies", AppSettings.Data.CollectionName1)
                 Assert.Equal("movies", f.cboCollection.Items(0))
                 ' A settings file of the current version gives no message at start.
                 Assert.Empty(Seen)
             End Sub)
        ' The program itself (here the title reads the test host's version) titles its window; only its
        ' loaded window matches, as this process's windows read "GarviNor - " or "testhost - v... beta".
        Using program = Process.Start(New ProcessStartInfo("mono", "garvinor.exe") With {.WorkingDirectory = Folder, .UseShellExecute = False}),
              find = Process.Start(New ProcessStartInfo("xdotool", "search --sync --name ""^GarviNor - v"" getwindowname") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' The search waits up to a minute for a window titled "GarviNor - v", and the program
            ' is killed either way before the title is read.
            If Not find.WaitForExit(60000) Then find.Kill()
            program.Kill()
            Assert.Equal("GarviNor - v0.1.2.18 beta", find.StandardOutput.ReadToEnd().Trim())
        End Using
    End Sub

    <Fact>
    Public Sub SettingsOfAnOlderVersionAreRewrittenWithDefaultsAndTheUserTold()
        OnUi(Sub()
                 StartClean().Close()
                 Dim doc As New Xml.XmlDocument
                 doc.Load(Folder & "system.xml")
                 Dim attr = Function(path As String) CType(doc.SelectSingleNode("//" & path), Xml.XmlAttribute)
                 ' An older version number and changed values are written, encrypted as the
                 ' program writes them.
                 attr("application/@version_no").Value = Security.encrypt("10000109")
                 attr("data/@collection_Name1").Value = Security.encrypt("old films")
                 attr("skin/@back_colour").Value = Security.encrypt(Color.Green.ToArgb())
                 ' Settings missing from the older file must be added with defaults by the
                 ' upgrade.
                 For Each gone In {"application/@connection_type", "default/@window_state", "default/@tool_tip", "messages/@recalibrate", "data/@image_width1", "data/@image_height1", "data/@image_width2", "data/@image_height2", "data/@image_width3", "data/@image_height3"}
                     attr(gone).OwnerElement.Attributes.Remove(attr(gone))
                 Next
                 doc.Save(Folder & "system.xml")
                 Start()
                 Assert.Equal({"System settings have been updated to version 0.1.2.18" & vbCr & vbCr & "This update introduces Connection Type settings, default being Microsoft Excel 2003. This setting is available in the data settings tab of the configuration settings form. Ensure that the correct value has been set before loading a collection."}, Seen)
                 doc.Load(Folder & "system.xml")
                 Dim value = Function(path As String) Security.decrypt(attr(path).Value)
                 ' The upgrade keeps the collection name, adds connection type 2003, window state
                 ' 0, both flags True and width 120, and resets the back colour from Green to
                 ' RoyalBlue.
                 Assert.Equal({"10001218", "old films", "2003", "0", "True", "True", "120", CStr(Color.RoyalBlue.ToArgb())},
                              {value("application/@version_no"), value("data/@collection_Name1"), value("application/@connection_type"), value("default/@window_state"), value("default/@tool_tip"), value("messages/@recalibrate"), value("data/@image_width3"), value("skin/@back_colour")})
             End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindowAndPutsTheCultureBack()
        OnUi(Sub()
                 ' A culture other than en-US is set first, so both the switch at start and the
                 ' restore at exit can be seen.
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
                 Dim f = StartClean()
                 Assert.Equal("en-US", Threading.Thread.CurrentThread.CurrentCulture.Name)
                 f.xbExit.btn.PerformClick()
                 Assert.True(f.IsDisposed)
                 Assert.Equal("fr-FR", Threading.Thread.CurrentThread.CurrentCulture.Name)
             End Sub)
    End Sub

End Class
