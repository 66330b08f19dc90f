''' <summary>
''' Drives the main window's help items and its settings form through their real controls, checking
''' what they show and what they save. Each dialog is handled by a callback registered with
''' WhenShown before the click that opens it, so the callback inspects and closes the modal form
''' while that click is still pending. The settings test spans three OnUi blocks, so values saved in
''' one start are checked after the next Start reads them back. Messages are checked afterwards
''' through Seen, in the order they were recorded.
''' </summary>
Public Class HelpAndSettingsTests

    <Fact>
    Public Sub SettingsShowTheStoredValuesAndUpdateSavesThemForTheListAndTheNextStart()
        OnUi(Sub()
                 Dim f = StartClean()
                 ' A non-default back colour is stored before the form opens, so the colour button
                 ' can be seen to show it and then be reset by the Default button.
                 AppSettings.Environment.BackColour = Color.Green.ToArgb()
                 WhenShown(Of FrmSettings)(
                     Sub(s)
                         Assert.Equal({"movies", "national geographic", ""}, {s.txtCol1.Text, s.txtCol2.Text, s.txtCol3.Text})
                         Assert.Equal(Folder & "data\movies\movies.xls", s.txtDataFile1.Text)
                         Assert.Equal(Folder & "backup", s.txtBackupFolder.Text)
                         Assert.Equal("Icon List", s.cboView.SelectedItem)
                         Assert.Equal("Microsoft Excel 2003", s.cboConnection.SelectedItem)
                         ' The form opens on the settings panel, and only the data link switches
                         ' it to the data panel.
                         Assert.True(s.pnlSettings.Visible And Not s.pnlData.Visible)
                         Assert.Equal(Color.Green.ToArgb(), s.btnBck.BackColor.ToArgb())
                         s.btnDef.PerformClick()
                         Assert.Equal(Color.RoyalBlue.ToArgb(), s.btnBck.BackColor.ToArgb())
                         ' LinkLabel has no PerformClick, so LinkClicked is raised directly with
                         ' the label's first link.
                         Raise(s.lnkData, "LinkClicked", New LinkLabelLinkClickedEventArgs(s.lnkData.Links(0)))
                         Assert.True(s.pnlData.Visible And Not s.pnlSettings.Visible)
                         s.txtCol3.Text = "books"
                         s.txtDataFile3.Text = Folder & "books.xls"
                         ' Index 2 is stored as connection type "2007", as the next block asserts,
                         ' and index 0 in the second block is stored as "XP".
                         s.cboConnection.SelectedIndex = 2
                         s.cbxTip.Checked = False
                         Answers.Enqueue("Yes")
                         s.btnUpdate.PerformClick()
                         s.btnExit.PerformClick()
                     End Sub)
                 ' The assertions after this click rely on the callback having updated and exited
                 ' the settings form while the click was pending.
                 f.xbSet.btn.PerformClick()
                 Assert.Equal("Save has been performed successfully!" & vbCr, Seen.Last())
                 ' The list now includes the third collection entered on the data panel, and the
                 ' window takes the RoyalBlue default set by the Default button instead of Green.
                 Assert.Equal({"movies", "national geographic", "books"}, f.cboCollection.Items.Cast(Of String))
                 Assert.Equal(Color.RoyalBlue.ToArgb(), f.BackColor.ToArgb())
             End Sub)
        OnUi(Sub()
                 ' Start is used here instead of StartClean, and the asserts expect the values
                 ' saved by the previous block to come back.
                 Start()
                 Assert.Equal({"books", Folder & "books.xls", "2007"}, {AppSettings.Data.CollectionName3, AppSettings.Data.DataPath3, AppSettings.ApplicationData.ConnectionType})
                 Assert.False(AppSettings.Environment.ToolTip)
                 WhenShown(Of FrmSettings)(
                     Sub(s)
                         Raise(s.lnkData, "LinkClicked", New LinkLabelLinkClickedEventArgs(s.lnkData.Links(0)))
                         s.cboConnection.SelectedIndex = 0
                         Answers.Enqueue("Yes")
                         s.btnUpdate.PerformClick()
                         s.btnExit.PerformClick()
                     End Sub)
                 Main().xbSet.btn.PerformClick()
             End Sub)
        OnUi(Sub()
                 Start()
                 Assert.Equal("XP", AppSettings.ApplicationData.ConnectionType)
             End Sub)
    End Sub

    <Fact>
    Public Sub AboutBoxShowsProductVersionAndDotNetVersion()
        OnUi(Sub()
                 Dim f = StartClean()
                 Dim shown As String = Nothing
                 WhenShown(Of frmAbout)(
                     Sub(a)
                         shown = String.Join("|", a.LabelProductName.Text, a.LabelVersion.Text, a.LabelNet.Text)
                         a.OKButton.PerformClick()
                     End Sub)
                 f.muiAbout.PerformClick()
                 ' The expected text is built from the program's own assembly info and the running
                 ' runtime version, so it holds for whatever version is built.
                 With garvinor.My.MyProject.Application.Info
                     Assert.Equal(.ProductName & "|Version " & .Version.ToString() & "|.Net Framework Version : " & Environment.Version.ToString(), shown)
                 End With
             End Sub)
    End Sub

    <Fact>
    Public Sub VersionHistoryShowsTheVersionControlFile()
        OnUi(Sub()
                 Dim f = StartClean()
                 Assert.True(f.muiVersion.Available)
                 Dim shown As String = Nothing
                 WhenShown(Of frmVersion)(
                     Sub(v)
                         shown = v.TextBox1.Text
                         v.btnExit.PerformClick()
                     End Sub)
                 f.muiVersion.PerformClick()
                 Assert.Equal(File.ReadAllText(Folder & "version_control.txt"), shown)
                 Assert.Contains("Version " & Functions.GetVersionString(gvVersionNo), shown)
             End Sub)
    End Sub

    <Fact>
    Public Sub UpdateCheckOffersANewerVersionAndSaysWhenThereIsNoneOrItCannotTell()
        OnUi(Sub()
                 Dim f = StartClean()
                 ' Writes a published settings file whose version_no is encrypted with the same
                 ' Security.encrypt the program uses for its own settings.
                 Dim published = Sub(version As String) File.WriteAllText(Folder & "published.xml", "<settings><application version_no=""" & Security.encrypt(version) & """ /></settings>")
                 gvUpdateCheckPath = Folder & "published.xml"
                 published("10001300")
                 f.muiUpdate.PerformClick()
                 published("10001218")
                 f.muiUpdate.PerformClick()
                 gvUpdateCheckPath = Folder & "missing.xml"
                 f.muiUpdate.PerformClick()
                 Assert.Equal({"A New update is available : 0.1.3.00" & vbCr & "Would you like to download this latest version?", "Currently no update available.", "Currently cannot verify for new update."}, Seen)
             End Sub)
    End Sub

End Class
