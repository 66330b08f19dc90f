''' <summary>
''' Runs searches on the loaded movies through the main window's search panel, the way a user would,
''' and checks which titles the list then shows. Search picks a column, opens the panel, chooses an
''' operator, and raises Enter and Leave around typing the value before Go, returning the listed
''' titles sorted and comma-joined. Each test reuses one window, so the list and status reflect the
''' latest search until Full List brings back all four records.
''' </summary>
Public Class SearchTests

    Private Shared Function Search(ByVal f As frmMain, ByVal column As Integer, ByVal op As Integer, ByVal value As String) As String
        f.lbx.SelectedIndex = column
        ' Setting SelectedIndex does not raise Click, so it is raised directly.
        Raise(f.lbx, "Click", EventArgs.Empty)
        f.xbSearch.btn.PerformClick()
        f.cboSearch.SelectedIndex = op
        ' Enter and Leave are raised around the typing, and Leave's checks are what replace bad
        ' input with a placeholder.
        Raise(f.txtSearch, "Enter", EventArgs.Empty)
        f.txtSearch.Text = value
        Raise(f.txtSearch, "Leave", EventArgs.Empty)
        f.btnGo.PerformClick()
        Return String.Join(",", f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s))
    End Function

    <Fact>
    Public Sub TextSearchesWithEachOperatorAndFullListReturns()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 ' On text columns 0 is contains, ignoring case; 1 is starts with; 2 is ends with;
                 ' and 3 is equal.
                 Assert.Equal("Alien", Search(f, 0, 0, "LI"))
                 Assert.True(f.xbFull.Enabled And Not f.xbSave.Enabled And Not f.xbAdd.Enabled)
                 Assert.StartsWith("Current Mode : Search - Viewing 1 Records.", f.lblStatistics.Text)
                 Assert.Equal("Alien,Amadeus", Search(f, 0, 1, "a"))
                 Assert.Equal("Casablanca", Search(f, 0, 2, "ca"))
                 Assert.Equal("Brazil", Search(f, 0, 3, "brazil"))
                 dtData.Rows(2)("Title") = "Casablanca [1]*"
                 ' Brackets and * are matched as plain characters, not as a pattern.
                 Assert.Equal("Casablanca [1]*", Search(f, 0, 0, "A [1]*"))
                 f.xbFull.btn.PerformClick()
                 Assert.Equal(4, f.ListView1.Items.Count)
                 Assert.StartsWith("Current Mode : Normal - Viewing 4 Records.", f.lblStatistics.Text)
                 Assert.True(f.xbSave.Enabled And Not f.xbFull.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub NumberAndDateSearches()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 ' On number and date columns the same indexes mean equal, greater and less: 1984
                 ' and 1985 are above 1980, and "1,979" with a group separator still equals 1979.
                 Assert.Equal("Amadeus,Brazil", Search(f, 1, 1, "1980"))
                 Assert.Equal("Alien", Search(f, 1, 0, "1,979"))
                 Assert.Equal("Casablanca", Search(f, 2, 2, "1/1/1950"))
                 Assert.Equal("Alien", Search(f, 2, 0, "25-May-1979"))
             End Sub)
    End Sub

    <Fact>
    Public Sub EmptyNonNumericAndBadDateCriteriaAreRefusedAndCancelLeaves()
        OnUi(Sub()
                 Dim f = LoadMovies()
                 Search(f, 0, 0, "")
                 Search(f, 1, 0, "abc")
                 Assert.Equal("numeric value", f.txtSearch.Text)
                 Search(f, 2, 0, "31/31/2000")
                 Assert.Equal("date value", f.txtSearch.Text)
                 ' Skip(1) passes over the message recorded before these searches; each rejected
                 ' value is followed by the no-criteria message, because Leave left the
                 ' placeholder and Go then finds no criteria.
                 Assert.Equal({"No search criteria entered!", "inputted criteria is not a numeric value!", "No search criteria entered!", "inputted criteria is not a valid date!", "No search criteria entered!"}, Seen.Skip(1))
                 Assert.Equal(4, f.ListView1.Items.Count)
                 f.btnCancel.PerformClick()
                 Assert.False(f.pnlSearch.Visible)
                 Assert.True(f.xbSave.Enabled And f.xbSearch.Enabled And Not f.xbFull.Enabled)
             End Sub)
    End Sub

End Class
