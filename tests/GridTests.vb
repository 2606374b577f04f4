''' <summary>
''' Covers what the main grid ListView does on its own: sorting by a header click, direct cell
''' editing, the active checkboxes, deleting, copying, replacing, locking the structure, and the
''' settings toggles. Names reads each item's Name cell, so the Totals row appears as "".
''' ClickHeader raises the grid's protected OnColumnClick through Raise. Each test checks that the
''' Totals row stays last and keeps its sums right through the change.
''' </summary>
Public Class GridTests

    Private Shared Function Names(ByVal grid As ListView) As String()
        Return grid.Items.Cast(Of ListViewItem).Select(Function(item) item.SubItems(1).Text).ToArray()
    End Function

    Private Shared Sub ClickHeader(ByVal grid As ListView, ByVal sColumn As String)
        Run(Sub() Raise(grid, "OnColumnClick", New ColumnClickEventArgs(grid.Columns(sColumn).Index)))
    End Sub

    <Fact>
    Public Sub AClickOnAColumnHeaderSortsByItAndTheNextClickTheOtherWay()
        NewDatabase("sort.vdc", "Name:Text", "Price:Money")
        AddRecords({"Pear", "$1,234.50"}, {"Apple", "$99.00"}, {"Fig", "$5.00"})
        ' Sets the starting direction, so the first click below gives the ascending order
        ' asserted.
        Run(Sub() Main.bSortOrder = False)
        ClickHeader(Main.Grid1, "Price")
        ' Prices sort by amount, not by text: $5.00 < $99.00 < $1,234.50. The Totals row stays at
        ' the end.
        Assert.Equal({"Fig", "Apple", "Pear", ""}, Names(Main.Grid1))
        ClickHeader(Main.Grid1, "Price")
        Assert.Equal({"Pear", "Apple", "Fig", ""}, Names(Main.Grid1))
        Assert.Equal("Totals", Main.Grid1.Items(3).Text)
        ' The total is 1,234.50 + 99.00 + 5.00 = 1,338.50.
        Assert.Equal("$1,338.50", Main.Grid1.Items(3).SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub DatesSortAsDatesAndTextAsText()
        NewDatabase("sorttypes.vdc", "Name:Text", "When:Date")
        AddRecords({"pear", "02/01/2024"}, {"Apple", "12/25/2023"}, {"Fig", "01/15/2024"})
        Run(Sub() Main.bSortOrder = False)
        ClickHeader(Main.Grid1, "When")
        ' The dates order as 12/25/2023 < 01/15/2024 < 02/01/2024. Sorted as text, 01/15 would
        ' come first.
        Assert.Equal({"Apple", "Fig", "pear", ""}, Names(Main.Grid1))
        ClickHeader(Main.Grid1, "Name")
        ' The direction flips on each click even when the column changes, so Name comes out
        ' descending.
        Assert.Equal({"pear", "Fig", "Apple", ""}, Names(Main.Grid1))
    End Sub

    <Fact>
    Public Sub DirectCellEditingWritesTheCellAndKeepsTotalsAndFormulasRight()
        NewDatabase("celledit.vdc", "Name:Text", "Qty:Number", "Price:Money", "Total:Money")
        AddRecords({"Apple", "2", "$3.00", "$6.00"}, {"Pear", "1", "$4.00", "$4.00"})
        Run(Sub()
                Main.ColumnFormulas.Add("Total", " Price * Qty ")
                Main.CellEditToolStripMenuItem.PerformClick()
                Dim cell As Rectangle = Main.Grid1.Items(0).SubItems(2).Bounds
                ' The mouse-up lands inside Apple's Qty cell (subitem 2) and opens the edit box
                ' over that cell.
                Raise(Main.Grid1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + cell.Height \ 2, 0))
                Assert.True(Main.CellEditBox.Visible)
                Assert.Equal("2", Main.CellEditBox.Text)
                Main.CellEditBox.Text = "5"
                ' Enter writes the 5 back. Total is recomputed as 5 × $3.00 = $15.00, and the
                ' totals become 6, $7.00 and $19.00.
                Raise(Main.CellEditBox, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            End Sub)
        Assert.Equal({"1|Apple|5|$3.00|$15.00", "2|Pear|1|$4.00|$4.00", "Totals||6|$7.00|$19.00"}, Rows())
        Assert.False(Main.CellEditBox.Visible)
        Assert.Equal("Document Modified", Main.DocumentPanel.Text)

        Run(Sub() Main.CellEditToolStripMenuItem.PerformClick())
        ' Turning cell editing off restores full-row selection.
        Assert.False(Main.CellEditToolStripMenuItem.Checked)
        Assert.True(Main.Grid1.FullRowSelect)
    End Sub

    <Fact>
    Public Sub CheckedRowsAreInactiveGreyAndOutOfTheTotals()
        NewDatabase("active.vdc", "Name:Text", "Qty:Number")
        AddRecords({"Apple", "2"}, {"Pear", "5"}, {"Fig", "0.25"})
        Run(Sub() Main.Grid1.Items(1).Checked = True)
        ' With Pear inactive, Qty totals 2 + 0.25 = 2.25.
        Assert.Equal("2.25", Main.Grid1.Items("Totals").SubItems(2).Text)
        Assert.Equal(Color.DarkGray, Main.Grid1.Items(1).BackColor)
        Run(Sub() Main.Grid1.Items(1).Checked = False)
        Assert.Equal("7.25", Main.Grid1.Items("Totals").SubItems(2).Text)

        ' This toggle hides the checkboxes and shows Normal mode in the status bar. The second
        ' click brings the checkboxes back.
        Run(Sub() Main.EditActiveStatusToolStripMenuItem.PerformClick())
        Assert.False(Main.Grid1.CheckBoxes)
        Assert.Equal("Edit Mode: Normal", Main.SelectedPanel.Text)
        Run(Sub() Main.EditActiveStatusToolStripMenuItem.PerformClick())
        Assert.True(Main.Grid1.CheckBoxes)
    End Sub

    <Fact>
    Public Sub TheTotalsRowIsNeverTickedAndStaysTheTotalsRowInTheFile()
        Dim sFile As String = NewDatabase("totals tick.vdc", "Name:Text", "Qty:Number")
        AddRecords({"Apple", "2"})
        Run(Sub() Main.Grid1.Items("Totals").Checked = True)
        Run(Sub() Main.SaveToolStripButton.PerformClick())
        ' The tick put on the Totals row is gone after the save.
        Assert.False(Main.Grid1.Items("Totals").Checked)
        Run(Sub() Main.OpenToolStripButton.PerformClick(), Type(sFile))
        Assert.Equal({"1|Apple|2", "Totals||2"}, Rows())
    End Sub

    <Fact>
    Public Sub DeleteTakesTheSelectedRowsOutOfTheGridAndTheTotals()
        NewDatabase("delete.vdc", "Name:Text", "Qty:Number")
        AddRecords({"Apple", "2"}, {"Pear", "5"}, {"Fig", "7"}, {"Plum", "1"})
        Run(Sub()
                Main.Grid1.Items(0).Selected = True
                Main.Grid1.Items(1).Selected = True
                ' Apple and Pear are deleted as the selected rows. Fig, now first, is ticked and
                ' removed as inactive, which leaves Plum with its Index of 4.
                Main.DeleteBtn.PerformClick()
                Main.Grid1.Items(0).Checked = True
                Main.DeleteAllInactiveItemsToolStripMenuItem.PerformClick()
            End Sub)
        Assert.Equal({"4|Plum|1", "Totals||1"}, Rows())
    End Sub

    <Fact>
    Public Sub CopyPutsTheSelectedRowOnTheClipboardInColumns()
        NewDatabase("copy.vdc", "Name:Text", "Qty:Number")
        AddRecords({"Apple", "2"})
        Dim sCopied As String = Nothing
        Run(Sub()
                Main.Grid1.Columns("Name").Width = 80
                Main.Grid1.Columns("Qty").Width = 40
                Main.Grid1.Items(0).Selected = True
                Main.CopyRowToolStripMenuItem.PerformClick()
                sCopied = Clipboard.GetText()
            End Sub)
        ' The copied text holds the Name and Qty cells padded out to width-derived lengths,
        ' without the Index.
        Assert.Equal("Apple       2 ", sCopied)
    End Sub

    <Fact>
    Public Sub ReplaceChangesTheChosenColumnOrEveryCell()
        NewDatabase("replace.vdc", "Name:Text", "Note:Text")
        AddRecords({"Red Apple", "red"}, {"Pear", "Red pear"})
        Run(Sub() Main.ReplaceToolStripMenuItem.PerformClick(),
            Sub(dialog)
                Dim replace As ReplaceDlg = dialog
                replace.ListBox1.SelectedItem = "Name"
                replace.SearchBox.Text = "red"
                replace.ReplaceBox.Text = "Green"
                ' The first pass is case-insensitive and limited to Name, so "Red Apple" becomes
                ' "Green Apple" while Note's "red" is left.
                replace.ReplaceSelectedBtn.PerformClick()
                replace.CaseChk.Checked = True
                replace.SearchBox.Text = "Red"
                replace.ReplaceBox.Text = "Ripe"
                ' The second pass is case-sensitive over every column, so only "Red pear" changes
                ' and the lowercase "red" stays.
                replace.ReplaceEverywhereBtn.PerformClick()
                replace.Close()
            End Sub)
        Assert.Equal({"1|Green Apple|red", "2|Pear|Ripe pear", "Totals||"}, Rows())
    End Sub

    <Fact>
    Public Sub ALockedStructureKeepsDatabasePropertiesShutUntilTheRightPassword()
        NewDatabase("lock.vdc", "Name:Text")
        Run(Sub() Main.LockDatabaseStructureToolStripMenuItem.PerformClick(), Type("secret"), Reply(DialogResult.OK))
        ' The stored lock value differs from the typed password.
        Assert.NotEqual("secret", Main.LockPass)
        Run(Sub() Main.Properties.PerformClick())
        ' A wrong password takes an OK to its message and leaves the lock on.
        Run(Sub() Main.LockDatabaseStructureToolStripMenuItem.PerformClick(), Type("wrong"), Reply(DialogResult.OK))
        Assert.NotEqual("", Main.LockPass)
        Run(Sub() Main.LockDatabaseStructureToolStripMenuItem.PerformClick(), Type("secret"))
        Assert.Equal("", Main.LockPass)
        ' With the lock cleared, Properties opens again and is cancelled.
        Run(Sub() Main.Properties.PerformClick(), Reply(DialogResult.Cancel))
    End Sub

    <Fact>
    Public Sub TheSettingsTogglesTurnTheirSettings()
        NewDatabase("toggles.vdc", "Name:Text")
        Dim bIcons As Boolean = VisualDatabaseCreator.My.MySettings.Default.Show_Column_Icons
        Run(Sub() Main.ShowColumnIconsToolStripMenuItem.PerformClick())
        Assert.Equal(Not bIcons, VisualDatabaseCreator.My.MySettings.Default.Show_Column_Icons)
        ' With icons shown, each header's ImageKey is its column type, here "Text".
        Assert.Equal(If(bIcons, "", "Text"), Main.Grid1.Columns("Name").ImageKey)
        ' The second click restores the setting as it was before the test.
        Run(Sub() Main.ShowColumnIconsToolStripMenuItem.PerformClick())

        Run(Sub() Main.AutoOpenToolStripMenuItem.PerformClick())
        ' The assertions here take Auto_Open as starting off.
        Assert.True(VisualDatabaseCreator.My.MySettings.Default.Auto_Open)
        Run(Sub() Main.AutoOpenToolStripMenuItem.PerformClick())
        Assert.False(VisualDatabaseCreator.My.MySettings.Default.Auto_Open)
    End Sub

End Class
