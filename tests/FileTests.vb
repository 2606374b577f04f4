Public Class FileTests

    <Fact>
    Public Sub NewSetsUpIndexColumnAndTotalsRowAndOpensDatabaseProperties()
        Dim sFile As String = NewDatabase("new.vdc", "Name:Text", "Price:Money")
        Assert.Equal(sFile, Main.sFile)
        Assert.Equal({"Index", "Name", "Price"}, Main.Grid1.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
        Assert.Equal({"Totals||$0.00"}, Rows())
        Assert.Equal("Document Ready", Main.DocumentPanel.Text)
    End Sub

    <Fact>
    Public Sub SaveThenASecondShorterSaveLeavesNoRowOfTheFirst()
        Dim sFile As String = NewDatabase("save.vdc", "Name:Text", "Qty:Number")
        AddRecords({"Apple", "3"}, {"Pear", "4"})
        Run(Sub() Main.SaveToolStripMenuItem.PerformClick())
        Assert.Equal("Document Saved", Main.DocumentPanel.Text)
        Run(Sub()
                Main.Grid1.Items(1).Selected = True
                Main.DeleteBtn.PerformClick()
                Main.SaveToolStripButton.PerformClick()
            End Sub)
        Run(Sub() Main.OpenToolStripButton.PerformClick(), Type(sFile))
        Assert.Equal({"1|Apple|3", "Totals||3"}, Rows())
    End Sub

    <Fact>
    Public Sub OpenBringsBackAllThatSaveWrote()
        Dim sFile As String = NewDatabase("open.vdc", "Name:Text", "Price:Money", "Qty:Number", "Total:Money")
        AddRecords({"Apple", "$2.00", "3", ""}, {"Pear", "$5.00", "1", ""})
        Dim sLocked As String = Nothing
        Run(Sub()
                Main.Grid1.Columns("Price").Width = 90
                Main.Grid1.Columns("Qty").DisplayIndex = 1
                Main.Grid1.Items(1).Checked = True
                Main.PrintedColumns.Add("Name", "Name")
                Main.EntryOptions.Add("Name", "Name|LIST|Apple|Pear")
                Main.ColumnFormulas.Add("Total", " Price * Qty ")
                Main.FavoriteSearchesToolStripMenuItem.DropDownItems.Add("Where Your Entry Is Found | Name | App")
                Main.LayoutElements.Add("Name", "System.Windows.Forms.TextBox|150|17|125|125|Name|Text|Black|Arial|9")
                Main.ReportTitle = "Fruit"
                Main.LockPass = "pass"
                Main.Encrypt()
                sLocked = Main.LockPass
                Main.SaveToolStripMenuItem.PerformClick()
                Main.NewToolStripButton.PerformClick()
            End Sub, Type(NewPath("other.vdc")), Reply(DialogResult.Cancel))

        Run(Sub() Main.OpenToolStripMenuItem.PerformClick(), Type(sFile))

        Assert.Equal(sFile, Main.sFile)
        Assert.Equal({"Index:Index:100:0", "Name:Text:60:2", "Price:Money:90:3", "Qty:Number:60:1", "Total:Money:60:4"},
                     Main.Grid1.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text & ":" & c.Tag & ":" & c.Width & ":" & c.DisplayIndex))
        Assert.Equal({"1|Apple|$2.00|3|0", "2|Pear|$5.00|1|0", "Totals||$2.00|3|$0.00"}, Rows())
        Assert.Equal({False, True, False}, Main.Grid1.Items.Cast(Of ListViewItem).Select(Function(item) item.Checked))
        Assert.Equal({"Price", "Qty", "Total"}, Main.TotaledColumns.Values.Cast(Of String).OrderBy(Function(c) c))
        Assert.Equal({"Name"}, Main.PrintedColumns.Values.Cast(Of String))
        Assert.Equal("Name|LIST|Apple|Pear", Main.EntryOptions("Name"))
        Assert.Equal(" Price * Qty ", Main.ColumnFormulas("Total"))
        Assert.Equal({"Clear Favorites", "-", "Where Your Entry Is Found | Name | App"}, Main.FavoriteSearchesToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) If(TypeOf i Is ToolStripSeparator, "-", i.Text)))
        Assert.Equal("System.Windows.Forms.TextBox|150|17|125|125|Name|Text|Black|Arial|9", Main.LayoutElements("Name"))
        Assert.Equal("Fruit", Main.ReportTitle)
        Assert.Equal(sLocked, Main.LockPass)
        Assert.Equal("Document Opened", Main.DocumentPanel.Text)
    End Sub

    <Fact>
    Public Sub OpenOfAFileThatDoesNotExistLoadsNothing()
        NewDatabase("kept.vdc", "Name:Text")
        Run(Sub()
                Main.sFile = NewPath("missing.vdc")
                Main.OpenFile(True)
            End Sub)
        Assert.Equal({"Index", "Name"}, Main.Grid1.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
    End Sub

End Class
