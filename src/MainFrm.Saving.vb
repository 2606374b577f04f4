' Saves the grid's table, settings and saved searches to a tagged text file, then hands that file
' to AddFileToZip. It also sorts, prints and previews the grid, keeps its Totals row current, and
' builds the search results tab. SaveFile writes one record per line to file number 1: columns and
' settings first, then formulas, favorites and layout elements, then one record per row.
' SortColumns, UpdateTotals and SetupSearchGrid all rely on MoveTotals to keep the Totals row at
' the bottom of the grid.
Imports System.IO

Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SortColumn is read before it is replaced, so the previous sort column turns white and the
    ''' new one turns light blue. Checked (inactive) rows keep their colours.
    ''' </summary>
    Private Sub SortColumns(MyGrid As ListView, iColumn As Integer)
        'Subroutine to highlight the sort column and then call sorting function that invokes IComparer

        For Each myListItem As ListViewItem In MyGrid.Items
            If myListItem.Checked = False Then
                'resets background color for cell sorted on previous operation
                'highlights new sort column
                myListItem.SubItems(SortColumn).BackColor = Color.White
                myListItem.UseItemStyleForSubItems = False
                myListItem.SubItems(MyGrid.Columns(iColumn).Index).BackColor = Color.LightBlue
            End If
        Next

        'stores new sort column
        SortColumn = MyGrid.Columns(iColumn).Index

        ' If the column's Tag is not one of the listed words, SearchType keeps the value
        ' MasterSorter starts with.
        Dim MyComparer As New MasterSorter

        MyComparer.iColumn = iColumn
        'toggles sort order from previous state
        bSortOrder = Not (bSortOrder)
        'adjusts IComparer logic based on column header tag type
        Select Case MyGrid.Columns(iColumn).Tag.ToString
            Case Is = "Text", "Picture"
                MyComparer.SearchType = "Text"
            Case Is = "Date"
                MyComparer.SearchType = "Date"
            Case Is = "Number", "Money"
                MyComparer.SearchType = "Number"
        End Select
        ' Setting ListViewItemSorter makes the ListView sort at once. Clearing it straight after
        ' keeps rows added later from being re-sorted, so MoveTotals can append the Totals row at
        ' the end.
        MyGrid.ListViewItemSorter = MyComparer
        MyGrid.ListViewItemSorter = Nothing
        MoveTotals(MyGrid)
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        'Subroutine to save single table database based on state of current record
        'and then compress it
        SaveFile(Grid1)
    End Sub

    ''' <summary>
    ''' Col is late-bound, so each attribute is read from the ColumnHeader at run time. Write puts
    ''' the fields on one comma-separated record, headed by sKey, with one field per column in
    ''' collection order. WriteLine ends the record. File number 1 must already be open.
    ''' </summary>
    Private Sub ColumnsLineWriter(sAttribute As String, sKey As String, cSet As ListView.ColumnHeaderCollection)
        Dim Col

        Write(1, sKey)

        For Each Col In cSet
            Select Case sAttribute
                Case Is = "Text"
                    Write(1, Col.Text)
                Case Is = "Tag"
                    Write(1, Col.Tag)
                Case Is = "Pos"
                    Write(1, Col.DisplayIndex)
                Case Is = "Size"
                    Write(1, Col.Width)
            End Select
        Next

        WriteLine(1)
    End Sub

    ''' <summary>
    ''' Values come out in the Hashtable's own enumeration order, which need not match the order
    ''' they were added. Each value is converted to String as it is read.
    ''' </summary>
    Private Sub ValuesLineWriter(sKey As String, cSet As Hashtable)
        'loops through hashtable values and writes them to \data.psc file
        Dim KVal As String

        Write(1, sKey)

        For Each KVal In cSet.Values
            Write(1, KVal)
        Next

        WriteLine(1)
    End Sub

    Public Sub SaveFile(MyGrid As ListView)
        Dim myListItem As ListViewItem
        Dim mySubItem As ListViewItem.ListViewSubItem
        Dim myEntry As DictionaryEntry
        Dim sElementRow As String
        Dim sEntry As String
        Dim myEnumerator As IDictionaryEnumerator
        'exits if no file name has been chosen yet
        If (sFile = "" Or MyGrid Is Nothing) Then
            Exit Sub
        Else
            ' The file name is fixed and opened for Output, so each save overwrites the previous
            ' data.psc in the startup folder.
            FileOpen(1, (Application.StartupPath + "\data.psc"), OpenMode.Output)
            Me.Cursor = Cursors.WaitCursor
            WriteLine(1, "<LockPass>", String.Concat("", LockPass, ""))
            WriteLine(1, "<ReportTitle>", String.Concat("", ReportTitle, ""))
            'Write column names, types, positions and widths

            ColumnsLineWriter("Text", "<Grid1Columns>", MyGrid.Columns)
            ColumnsLineWriter("Tag", "<Grid1Types>", MyGrid.Columns)
            ColumnsLineWriter("Pos", "<Grid1Spots>", MyGrid.Columns)
            ColumnsLineWriter("Size", "<Grid1Widths>", MyGrid.Columns)

            ValuesLineWriter("<TotaledColumns>", TotaledColumns)
            ValuesLineWriter("<PrintedColumns>", PrintedColumns)
            ValuesLineWriter("<EntryOptions>", EntryOptions)

            ' Each formula is stored as "column|formula" in one field, all on a single record.
            Write(1, "<Grid1Formulas>")

            For Each myKey In ColumnFormulas.Keys
                sEntry = myKey + "|" + ColumnFormulas(myKey)
                Write(1, sEntry)
            Next
            WriteLine(1)

            Write(1, "<SavedQueries>")
            ' Entries are skipped by their text or separator type, so only the saved searches made
            ' outside ClearFavorites are written.
            For Each myItem In FavoriteSearchesToolStripMenuItem.DropDownItems
                If myItem.Text <> "Clear Favorites" And Not myItem.GetType().ToString = "System.Windows.Forms.ToolStripSeparator" Then
                    Write(1, myItem.Text)
                End If
            Next
            WriteLine(1)

            myEnumerator = LayoutElements.GetEnumerator()

            ' Unlike the sections above, each layout element gets its own record, tagged
            ' "<LayoutElement>" and holding "key|value".
            While myEnumerator.MoveNext()
                myEntry = myEnumerator.Current
                Write(1, "<LayoutElement>")
                sElementRow = myEntry.Key & "|" & myEntry.Value
                Write(1, sElementRow)
                WriteLine(1)
            End While

            'Write data to \data.psc file
            For Each myListItem In MyGrid.Items
                ' A checked row is written as inactive data, even when it is the Totals row. An
                ' unchecked row is tagged "<Totals>" or "<Grid1Data>" according to its first cell.
                ' Every subitem follows the tag, in subitem order.
                If myListItem.Checked = True Then
                    Write(1, "<IGrid1Data>")
                Else
                    If myListItem.Text = "Totals" Then Write(1, "<Totals>")
                    If myListItem.Text <> "Totals" Then Write(1, "<Grid1Data>")
                End If

                For Each mySubItem In myListItem.SubItems
                    Write(1, mySubItem.Text)
                Next
                WriteLine(1)
            Next

            'closes data document after write is completed
            FileClose(1)

            'compresses data file and adds it to the database file
            AddFileToZip(Application.StartupPath & "\data.psc", "")

            'updates inactive rows based on check box state
            If MyGrid.Name = "Grid1" Then UpdatePanels(2)


            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' e.NewWidth is in pixels and is shown as-is in the status panel. The tooltip converts it to
    ''' inches with the screen's horizontal DPI, e.g. 192 px at 96 dpi shows "2 inches.".
    ''' </summary>
    Private Sub Grid1_ColumnWidthChanging(sender As Object, e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles Grid1.ColumnWidthChanging
        'On(column resize)
        Dim g As Graphics

        RecordCountPanel.Text = e.NewWidth
        g = Grid1.CreateGraphics
        'Shows column width as you resize
        ToolTip1.SetToolTip(sender, Math.Round(e.NewWidth / g.DpiX, 2) & " inches.")
        ' The Graphics object is only needed for its DpiX, so it is released at once.
        g.Dispose()

    End Sub

    Private Sub SaveToolStripButton_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click
        SaveFile(Grid1)
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        'Subroutine to allow user to enter a name for a new single table database which then is used for the current record
        Dim dr As DialogResult
        dr = SaveFileDialog1.ShowDialog()

        If dr = DialogResult.Cancel Then Exit Sub

        ' The file name is stored before the old file is deleted, so SaveFile writes to the chosen
        ' path and creates it fresh.
        If SaveFileDialog1.FileName = "" Then Exit Sub
        sFile = SaveFileDialog1.FileName

        'If(savefile dialog choice already exists)
        'deletes file if it does
        If File.Exists(sFile) Then
            Kill(sFile)
        End If
        'saves data
        SaveFile(Grid1)
    End Sub

    Private Sub NewToolStripButton_Click(sender As Object, e As EventArgs) Handles NewToolStripButton.Click
        'Subroutine to handle user creating new single table database
        NewFile()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub OpenToolStripButton_Click(sender As Object, e As EventArgs) Handles OpenToolStripButton.Click
        OpenFile(False)
    End Sub

    ''' <summary>
    ''' Resets every collection and setting that SaveFile writes, so a new table starts with no
    ''' columns, formulas, totals, favorites or layout.
    ''' </summary>
    Private Sub InitializeValues()


        'updates inactive column in statusbar
        InactivePanel.Text = "Inactive Items: "

        'clears columns for when new single table database is created
        Grid1.Columns.Clear()
        Grid1.Items.Clear()
        ColumnFormulas.Clear()
        PrintedColumns.Clear()
        LayoutElements.Clear()
        TotaledColumns.Clear()
        EntryOptions.Clear()
        ClearFavorites()

        ReportTitle = ""
        LockPass = ""
        sIndexKey = 0
    End Sub

    ''' <summary>
    ''' The menu is rebuilt with just the "Clear Favorites" command and a separator, since Add("-")
    ''' creates a ToolStripSeparator. SaveFile skips both when saving searches.
    ''' </summary>
    Private Sub ClearFavorites()
        FavoriteSearchesToolStripMenuItem.DropDownItems.Clear()
        FavoriteSearchesToolStripMenuItem.DropDownItems.Add("Clear Favorites")
        FavoriteSearchesToolStripMenuItem.DropDownItems.Add("-")
    End Sub

    Private Sub FavoriteSearchesToolStripMenuItem_DropDownItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles FavoriteSearchesToolStripMenuItem.DropDownItemClicked
        If e.ClickedItem.Text = "Clear Favorites" Then
            ClearFavorites()
            Exit Sub
        End If

        ' A saved search reads "search type | column | entry", with "| second entry" for Between.
        Dim sParts As String() = Split(e.ClickedItem.Text, " | ")
        ' At least three parts are needed. For example, "Contains | Name | Smith" splits into
        ' three parts, so UBound is 2. A fourth part fills the second search box.
        If UBound(sParts) < 2 Then Exit Sub
        SearchTypeCombo.SelectedItem = sParts(0)
        ColumnsCmb.SelectedItem = sParts(1)
        SearchBox.Text = sParts(2)
        If UBound(sParts) = 3 Then SearchBox2.Text = sParts(3)
        QuickSearchResults(False, False)
    End Sub

    Private Sub ClearQuickSearchListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClearQuickSearchListToolStripMenuItem.Click
        ClearFavorites()
    End Sub

    ''' <summary>
    ''' Rebuilds the column picker from the grid headers, leaving out column 0. Icons are reset
    ''' first, so a Tag icon appears only when the setting is on. A formula's "Calc" icon is set
    ''' last and so replaces the Tag icon.
    ''' </summary>
    Public Sub Update_Header_Props()
        ColumnsCmb.Items.Clear()
        For Each Column As ColumnHeader In Grid1.Columns
            Column.ImageKey = Nothing

            If Not Column.Index = 0 Then ColumnsCmb.Items.Add(Column.Text)

            Column.TextAlign = HorizontalAlignment.Left
            ' Money and Number columns are right-aligned. Every other column stays left-aligned
            ' from the line above.
            If (Column.Tag = "Money" Or Column.Tag = "Number") Then Column.TextAlign = HorizontalAlignment.Right

            If My.Settings.Show_Column_Icons = True Then Column.ImageKey = Column.Tag
            If ColumnFormulas.ContainsKey(Column.Text) = True Then Column.ImageKey = "Calc"
        Next
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        OpenFile(False)
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' New settings objects are made on each open, so choices from an earlier page setup are
        ' not carried over.
        PageSetupDialog1.PageSettings = New System.Drawing.Printing.PageSettings
        PageSetupDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings
        PageSetupDialog1.ShowNetwork = True

        PageSetupDialog1.Document = PreviewDocument
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        PreviewDocument.PrinterSettings = PrintDialog1.PrinterSettings
        ' A cancel prints nothing; after a cancelled Print Selected Entries, the next print has all
        ' rows again.
        If PrintDialog1.ShowDialog() <> DialogResult.OK Then
            bSelected = False
            Exit Sub
        End If
        ' Mono's preview leaves its own controller on the document, where .NET puts the old one back.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then PreviewDocument.PrintController = New Drawing.Printing.StandardPrintController
        PreviewDocument.Print()
    End Sub

    Private Sub SelectedEntriesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SelectedEntriesToolStripMenuItem.Click
        ' PreviewDocument_PrintPage prints only the selected rows while bSelected is set.
        bSelected = True
        PrintToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        PrintPreviewDialog1.ClientSize = New System.Drawing.Size(800, 600)

        PreviewDocument.PrinterSettings = PrintDialog1.PrinterSettings
        ' The page-printing code keeps its place in iRecord and iPages, so these are reset before
        ' each preview.
        iRecord = 0
        iPages = 1

        PrintPreviewDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' bAdd chooses whether the row's value is added to or taken from the Totals row. Only numeric
    ''' cells in columns listed in TotaledColumns change. The current Totals text is read back as a
    ''' number each time.
    ''' </summary>
    Public Sub UpdateTotals(MyGrid As ListView, myListItem As ListViewItem, bAdd As Boolean)

        Dim KeyVal As Double
        Dim TotalVal As Double
        Dim iVal As Double

        For Each Column As ColumnHeader In MyGrid.Columns
            If Column.Index <> 0 And IsNumeric(myListItem.SubItems(Column.Index).Text) Then
                If TotaledColumns.ContainsValue(Column.Text) Then
                    KeyVal = myListItem.SubItems(Column.Index).Text

                    TotalVal = MyGrid.Items("Totals").SubItems(Column.Index).Text

                    If bAdd = True Then
                        iVal = TotalVal + KeyVal
                    End If
                    If bAdd = False Then
                        iVal = TotalVal - KeyVal
                    End If

                    ' Money totals are shown as currency with two decimals, e.g. 1,200 plus 35.4
                    ' shows 1,235.40 in the current culture's currency format.
                    If Column.Tag = "Money" Then
                        MyGrid.Items("Totals").SubItems(Column.Index).Text = FormatCurrency(iVal, 2)
                    Else
                        ' Non-money totals keep their decimals, as the text is what the next update
                        ' adds to, e.g. 1,200 plus 35.4 shows "1,235.4".
                        MyGrid.Items("Totals").SubItems(Column.Index).Text = Format(iVal, "#,##0.##########")
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' The new tab is the last one, so it is both selected and used as the ListView's parent.
    ''' </summary>
    Public Sub SetupSearchGrid()
        'initial searchList properties
        TabControl1.TabPages.Add("Search Results")
        TabControl1.SelectedTab = TabControl1.TabPages(TabControl1.TabPages.Count - 1)


        Dim myListView As New ListView()
        With myListView
            .GridLines = True
            .View = View.Details
            .Parent = TabControl1.TabPages(TabControl1.TabPages.Count - 1)
            .Dock = DockStyle.Fill
            .Visible = True
            .Name = "SearchList"

        End With

        ' Columns are keyed by their header text, so the later lookups by col.Text find the header
        ' just added.
        For Each col As ColumnHeader In Grid1.Columns
            myListView.Columns.Add(col.Text, col.Text)
            myListView.Columns(col.Text).Tag = col.Tag
            myListView.Columns(col.Text).Width = col.Width
            myListView.Columns(col.Text).ImageKey = col.ImageKey
            If col.Tag = "Number" Or col.Tag = "Money" Then myListView.Columns(col.Text).TextAlign = HorizontalAlignment.Right
        Next

        ' Display positions are copied only after every column exists, because DisplayIndex has to
        ' point at a position that is already there.
        For Each Column As ColumnHeader In Grid1.Columns
            myListView.Columns(Column.Text).DisplayIndex = Column.DisplayIndex
        Next


        ' The Totals row starts at "0" for every column except the first, which holds the label.
        myListView.Items.Add("Totals", "Totals", "")
        For Each myColumn In Grid1.Columns
            If myColumn.Index <> 0 Then myListView.Items("Totals").SubItems.Add("0")
        Next

        AddHandler myListView.ColumnClick, AddressOf SearchGrid_ColumnClick
        SearchListView = myListView
    End Sub

    ''' <summary>
    ''' Copies the Totals values, removes the row, and adds it back as the last item with grey, bold
    ''' styling. A missing Totals row leaves the grid untouched.
    ''' </summary>
    Public Sub MoveTotals(LVGrid As ListView)
        Dim myItem As New ListViewItem
        If Not LVGrid.Items.ContainsKey("Totals") Then Exit Sub

        For Each myColumn As ColumnHeader In LVGrid.Columns
            ' myItem starts with one empty subitem, so after this loop myItem.SubItems(k) holds
            ' column k's total. For example, column 2's value lands at index 2.
            If myColumn.Index <> 0 Then myItem.SubItems.Add(LVGrid.Items("Totals").SubItems(myColumn.Index).Text)
        Next

        LVGrid.Items.Add(myItem)
        LVGrid.Items("Totals").Remove()


        ' Turning Sorting off makes the next Add append the row at the end rather than place it in
        ' sorted order.
        LVGrid.Sorting = SortOrder.None
        LVGrid.Items.Add("Totals", "Totals", "")
        LVGrid.Items("Totals").BackColor = Color.LightGray
        LVGrid.Items("Totals").Font = New Font(LVGrid.Items("Totals").Font, FontStyle.Bold)
        For Each myColumn In LVGrid.Columns
            If myColumn.Index <> 0 Then LVGrid.Items("Totals").SubItems.Add(myItem.SubItems(myColumn.Index).Text)
        Next
        myItem.Remove()

    End Sub

End Class
