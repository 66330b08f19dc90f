Public Class StartTests

    <Fact>
    Public Sub FirstStartWritesEncryptedSettingsAndLaterStartReadsThem()
        OnUi(Sub()
                 Dim f = StartClean()
                 Assert.True(Directory.Exists(Folder & "backup"))
                 Dim doc As New Xml.XmlDocument
                 doc.Load(Folder & "system.xml")
                 Assert.DoesNotContain("movies", doc.OuterXml)
                 Assert.Equal("movies", Security.decrypt(doc.SelectSingleNode("//data/@collection_Name1").Value))
                 Assert.True(f.xbSet.Enabled)
                 Assert.False(f.xbSave.Enabled Or f.xbAdd.Enabled Or f.xbDelete.Enabled Or f.xbSearch.Enabled Or f.xbFull.Enabled Or f.xbVimg.Enabled Or f.xbVdtl.Enabled Or f.xbRpt.Enabled)
                 f.Close()
             End Sub)
        OnUi(Sub()
                 AppSettings.Data.CollectionName1 = "changed"
                 Dim f = Start()
                 Assert.Equal("movies", AppSettings.Data.CollectionName1)
                 Assert.Equal("movies", f.cboCollection.Items(0))
                 Assert.Empty(Seen)
             End Sub)
    End Sub

End Class
