''' <summary>
''' Exercises MainFrm's quick search, each test starting from a new three-row fruit database. Search
''' fills the type, column and entry boxes, and a menu action then runs on the program's thread
''' through Run. Results are read from SearchListView, the list in the selected search tab. Found
''' drops its Totals row and returns the Name cells. Searches are also kept under Favorite Searches,
''' after two fixed items, Clear Favorites and one with empty text.
''' </summary>
Public Class SearchTests

    Private Shared Sub SetUpFruit()
        ' A GUID in the file name gives each test its own database file.
        NewDatabase("search" & Guid.NewGuid().ToString("N") & ".vdc", "Name:Text", "Qty:Number", "Price:Money", "When:Date")
        ' Text and numeric order differ here: as text, "10" sorts before "3" and "7", but as a
        ' number it comes after them. The search-type cases rely on this.
        AddRecords({"Apple", "3", "$2.50", "01/10/2024"}, {"Banana", "10", "$12.00", "02/20/2024"}, {"Cherry", "7", "$1,250.00", "03/30/2024"})
    End Sub

    ''' <summary>Fills in the quick search boxes as a user does.</summary>
    Private Shared Sub Search(ByVal iType As Integer, ByVal sColumn As String, ByVal sEntry As String, Optional ByVal sEntry2 As String = "")
        ' Going by the cases below, type 0 matches entries containing the text, 1 equal values
        ' ignoring case, 2 values at most the entry, 3 values at least the entry, and 4 an
        ' inclusive range.
        Main.SearchTypeCombo.SelectedIndex = iType
        Main.ColumnsCmb.SelectedItem = sColumn
        Main.SearchBox.Text = sEntry
        Main.SearchBox2.Text = sEntry2
    End Sub

    ''' <summary>The names in the current search tab, its Totals row left out.</summary>
    Private Shared Function Found() As String()
        ' SubItems(1) is the Name cell; the Totals row is marked by its item text.
        Return Main.SearchListView.Items.Cast(Of ListViewItem).Where(Function(item) item.Text <> "Totals").Select(Function(item) item.SubItems(1).Text).ToArray()
    End Function

    <Fact>
    Public Sub QuickSearchHighlightsOrTabsTheMatchesAndKeepsTheSearchAsAFavorite()
        SetUpFruit()
        Run(Sub()
                Search(0, "Name", "an")
                Main.HighlightToolStripMenuItem.PerformClick()
            End Sub)
        ' Only Banana contains "an", so only the second row's Name cell is highlighted.
        Assert.Equal({Color.White, Color.CornflowerBlue, Color.White}, Main.Grid1.Items.Cast(Of ListViewItem).Take(3).Select(Function(item) item.SubItems(1).BackColor))

        Dim iTabs As Integer = Main.TabControl1.TabPages.Count
        Run(Sub() Main.NewTabToolStripMenuItem.PerformClick())
        Assert.Equal(iTabs + 1, Main.TabControl1.TabPages.Count)
        Assert.Same(Main.TabControl1.SelectedTab, Main.SearchListView.Parent)
        Assert.Equal({"Banana"}, Found())
        ' Banana is the second row of the main grid and the first of the tab, where its cells are drawn.
        Assert.Equal(Main.SearchListView.Items(0).Bounds.Top, Main.SearchListView.Items(0).SubItems(1).Bounds.Top)
        ' The Totals row sums Qty over the matches, and Banana alone gives 10.
        Assert.Equal("10", Main.SearchListView.Items("Totals").SubItems(2).Text)
        ' Highlighting and then opening a tab with the same search adds two identical favorites
        ' after the fixed items.
        Assert.Equal({"Where Your Entry Is Found | Name | an", "Where Your Entry Is Found | Name | an"},
                     Main.FavoriteSearchesToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Skip(2).Select(Function(item) item.Text))

        ' An older search tab, clicked again, is the one counted.
        Dim olderTab As TabPage = Main.TabControl1.SelectedTab
        Run(Sub()
                Search(0, "Name", "e")
                Main.NewTabToolStripMenuItem.PerformClick()
                Main.TabControl1.SelectedTab = olderTab
                Raise(Main.TabControl1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            End Sub)
        ' The older tab's "an" search matched one row. Its count replaces the 2 that "e" matched,
        ' Apple and Cherry.
        Assert.Equal("1 records.", Main.RecordCountPanel.Text)
        Assert.Same(olderTab, Main.SearchListView.Parent)
    End Sub

    <Fact>
    Public Sub EachSearchTypeComparesByTheColumnType()
        SetUpFruit()
        ' Its Qty, Price and When are neither numbers nor dates, so no comparison finds it.
        AddRecords({"Apricot", "n/a", "n/a", "n/a"})
        ' Each case pairs the search arguments (type, column, entry and an optional second entry)
        ' with the names expected in grid order.
        Dim cases As New List(Of Tuple(Of Object(), String()))
        cases.Add(Tuple.Create(New Object() {1, "Name", "apple"}, {"Apple"}))
        cases.Add(Tuple.Create(New Object() {1, "Qty", "7"}, {"Cherry"}))
        ' "12" matches $12.00, so Money is compared as a value, not as text.
        cases.Add(Tuple.Create(New Object() {1, "Price", "12"}, {"Banana"}))
        cases.Add(Tuple.Create(New Object() {1, "When", "02/20/2024"}, {"Banana"}))
        ' Cherry's 7 is included, so "at most" takes equal values. Apricot's "n/a" never matches a
        ' number or date.
        cases.Add(Tuple.Create(New Object() {2, "Qty", "7"}, {"Apple", "Cherry"}))
        cases.Add(Tuple.Create(New Object() {2, "Price", "12"}, {"Apple", "Banana"}))
        cases.Add(Tuple.Create(New Object() {2, "When", "02/20/2024"}, {"Apple", "Banana"}))
        cases.Add(Tuple.Create(New Object() {3, "Name", "B"}, {"Banana", "Cherry"}))
        cases.Add(Tuple.Create(New Object() {3, "Qty", "7"}, {"Banana", "Cherry"}))
        ' The range "B" to "C" excludes "Cherry", which sorts after "C".
        cases.Add(Tuple.Create(New Object() {4, "Name", "B", "C"}, {"Banana"}))
        cases.Add(Tuple.Create(New Object() {4, "Price", "2", "20"}, {"Apple", "Banana"}))
        cases.Add(Tuple.Create(New Object() {4, "When", "01/01/2024", "02/28/2024"}, {"Apple", "Banana"}))
        For Each c In cases
            Run(Sub()
                    Search(c.Item1(0), c.Item1(1), c.Item1(2), If(c.Item1.Length > 3, c.Item1(3), ""))
                    Main.NewTabToolStripMenuItem.PerformClick()
                End Sub)
            ' SequenceEqual checks order too. The message shows the case and what was found.
            Assert.True(c.Item2.SequenceEqual(Found()), String.Join(" ", c.Item1) & " found " & String.Join(",", Found()))
        Next
    End Sub

    <Fact>
    Public Sub AFavoriteSearchRunsAgainInANewTabAndClearFavoritesEmptiesTheList()
        SetUpFruit()
        Run(Sub()
                ' The range 4 to 8 on Qty matches only Cherry's 7.
                Search(4, "Qty", "4", "8")
                Main.NewTabToolStripMenuItem.PerformClick()
                ' The boxes are changed before the favorite runs, to show it uses its own saved
                ' criteria.
                Search(0, "Name", "zzz")
                ' Item 2 is the first favorite, after the two fixed items.
                Main.FavoriteSearchesToolStripMenuItem.DropDownItems(2).PerformClick()
            End Sub)
        Assert.Equal("Where The Column's Is Within Your Range | Qty | 4 | 8", Main.FavoriteSearchesToolStripMenuItem.DropDownItems(2).Text)
        ' Running a favorite again adds no entry, so there are still three items.
        Assert.Equal(3, Main.FavoriteSearchesToolStripMenuItem.DropDownItems.Count)
        Assert.Equal({"Cherry"}, Found())
        Assert.Equal("Qty", Main.ColumnsCmb.Text)

        ' Item 0 is Clear Favorites, which leaves only the two fixed items.
        Run(Sub() Main.FavoriteSearchesToolStripMenuItem.DropDownItems(0).PerformClick())
        Assert.Equal(2, Main.FavoriteSearchesToolStripMenuItem.DropDownItems.Count)
        Run(Sub()
                Main.NewTabToolStripMenuItem.PerformClick()
                Main.ClearQuickSearchListToolStripMenuItem.PerformClick()
            End Sub)
        Assert.Equal({"Clear Favorites", ""}, Main.FavoriteSearchesToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(item) item.Text))
    End Sub

    <Fact>
    Public Sub ASearchTabSortsByAClickOnItsColumnHeader()
        SetUpFruit()
        Run(Sub()
                Search(3, "Qty", "1")
                Main.NewTabToolStripMenuItem.PerformClick()
                ' With bSortOrder set, a click on column 2, Qty, orders 10, 7, 3 as numbers, and
                ' Totals stays last.
                Main.bSortOrder = True
                Raise(Main.SearchListView, "OnColumnClick", New ColumnClickEventArgs(2))
            End Sub)
        Assert.Equal({"Banana", "Cherry", "Apple"}, Found())
        Assert.Equal("Totals", Main.SearchListView.Items(3).Text)
    End Sub

End Class
