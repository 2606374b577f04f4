''' <summary>
''' Exercises creating, saving, opening, importing and exporting database files, and exiting. Each
''' test writes its files under paths from NewPath and, in most cases, opens them again to check
''' what was stored. File dialogs are answered with Type(path) and message boxes with Reply. The
''' assertions compare the grid's headers, rows and checkboxes, the main window's dictionaries and
''' settings, and the status text in DocumentPanel.
''' </summary>
Public Class FileTests

    <Fact>
    Public Sub NewSetsUpIndexColumnAndTotalsRowAndOpensDatabaseProperties()
        Dim sFile As String = NewDatabase("new.vdc", "Name:Text", "Price:Money")
        Assert.Equal(sFile, Main.sFile)
        Assert.Equal({"Index", "Name", "Price"}, Main.Grid1.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
        ' With no records, only the Totals row is present: Name is blank and Price totals $0.00.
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
                ' Deleting Pear and saving again makes the second write shorter than the first.
                Main.DeleteBtn.PerformClick()
                Main.SaveToolStripButton.PerformClick()
            End Sub)
        Run(Sub() Main.OpenToolStripButton.PerformClick(), Type(sFile))
        ' Reopening shows only Apple, so nothing of the first, longer write is left in the file.
        Assert.Equal({"1|Apple|3", "Totals||3"}, Rows())
    End Sub

    <Fact>
    Public Sub OpenBringsBackAllThatSaveWrote()
        Dim sFile As String = NewDatabase("open.vdc", "Name:Text", "Price:Money", "Qty:Number", "Total:Money")
        ' Every kind of state that Save writes is set below, so that Open can be checked for each
        ' of them.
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
                ' The password is kept after Encrypt, because the stored value is no longer the
                ' typed "pass".
                sLocked = Main.LockPass
                Main.SaveToolStripMenuItem.PerformClick()
                ' New runs after the save, so every value asserted below has to come from the file
                ' rather than from the window.
                Main.NewToolStripButton.PerformClick()
            End Sub, Type(NewPath("other.vdc")), Reply(DialogResult.Cancel))

        Run(Sub() Main.OpenToolStripMenuItem.PerformClick(), Type(sFile))

        Assert.Equal(sFile, Main.sFile)
        ' Moving Qty to display position 1 pushes Name to 2 and Price to 3. Price keeps its width
        ' of 90, Index its width of 100, and the other columns their width of 60.
        Assert.Equal({"Index:Index:100:0", "Name:Text:60:2", "Price:Money:90:3", "Qty:Number:60:1", "Total:Money:60:4"},
                     Main.Grid1.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text & ":" & c.Tag & ":" & c.Width & ":" & c.DisplayIndex))
        ' Pear is inactive, so the Totals row holds only Apple's $2.00 and 3.
        Assert.Equal({"1|Apple|$2.00|3|0", "2|Pear|$5.00|1|0", "Totals||$2.00|3|$0.00"}, Rows())
        Assert.Equal({False, True, False}, Main.Grid1.Items.Cast(Of ListViewItem).Select(Function(item) item.Checked))
        ' The values are sorted so the test does not depend on the dictionary's order.
        Assert.Equal({"Price", "Qty", "Total"}, Main.TotaledColumns.Values.Cast(Of String).OrderBy(Function(c) c))
        Assert.Equal({"Name"}, Main.PrintedColumns.Values.Cast(Of String))
        Assert.Equal("Name|LIST|Apple|Pear", Main.EntryOptions("Name"))
        Assert.Equal(" Price * Qty ", Main.ColumnFormulas("Total"))
        ' Opening rebuilds the favorites menu with Clear Favorites and a separator ahead of the
        ' saved search.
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
                ' A missing file leaves the columns of the database that was already open.
                Main.OpenFile(True)
            End Sub)
        Assert.Equal({"Index", "Name"}, Main.Grid1.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
    End Sub

    <Fact>
    Public Sub OpenOfAFileThatIsNotADatabaseSaysSoAndLeavesTheFileAsItWas()
        ' A database with nothing to save, so the program ends without asking.
        NewDatabase("before the wrong file.vdc", "Name:Text")
        Dim sFile As String = NewPath("not a database.vdc")
        IO.File.WriteAllText(sFile, "Name;Price" & vbCrLf & "Apple;250" & vbCrLf)
        Dim bytes As Byte() = IO.File.ReadAllBytes(sFile)
        Dim window As MainFrm = Main
        ' Opening a semicolon text file shows a message, answered with OK. The window is then
        ' disposed, and the file's bytes are unchanged.
        Run(Sub() Main.OpenToolStripButton.PerformClick(), Type(sFile), Reply(DialogResult.OK))
        Assert.True(window.IsDisposed)
        Assert.Equal(bytes, IO.File.ReadAllBytes(sFile))
    End Sub

    <Fact>
    Public Sub ImportCsvMakesANewDatabaseWithTheHeaderAndTypesItAsksFor()
        Dim sCsv As String = NewPath("fruit.csv")
        IO.File.WriteAllText(sCsv, "Name;Price;Qty" & vbCrLf & "Apple;250;3" & vbCrLf & "Pear;1.5;4" & vbCrLf)
        Dim sFile As String = NewPath("imported.vdc")
        ' The answers name the source file, confirm it, name the new database, give ";" as the
        ' delimiter, and then answer the questions about the columns' types.
        Run(Sub() Main.ImportToolStripMenuItem.PerformClick(),
            Type(sCsv), Reply(DialogResult.OK), Type(sFile), Type(";"),
            Reply(DialogResult.Yes), Reply(DialogResult.Yes),
            Reply(DialogResult.No), Reply(DialogResult.No), Reply(DialogResult.No),
            Reply(DialogResult.Yes), Reply(DialogResult.Yes),
            Reply(DialogResult.Yes), Reply(DialogResult.No))
        Assert.Equal(sFile, Main.sFile)
        Assert.True(IO.File.Exists(sFile))
        Assert.Equal({"Index:Index", "Name:Text", "Price:Money", "Qty:Number"}, Main.Grid1.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text & ":" & c.Tag))
        ' The header line becomes record 1 as well as the column names. In the Money column, 250
        ' becomes $2.50 while 1.5 stays as it was, and each total reads 0.
        Assert.Equal({"1|Name|Price|Qty", "2|Apple|$2.50|3", "3|Pear|1.5|4", "Totals||0|0|0"}, Rows())
    End Sub

    <Fact>
    Public Sub ImportStopsWhenTheDelimiterPromptIsCancelled()
        Dim sFile As String = NewDatabase("cancelled.vdc", "Name:Text")
        Dim sCsv As String = NewPath("cancelled.csv")
        IO.File.WriteAllText(sCsv, "Name,Qty" & vbCrLf & "Apple,3" & vbCrLf)
        ' The replies confirm the target file and then cancel the delimiter prompt.
        Run(Sub() Main.ImportToolStripMenuItem.PerformClick(),
            Type(sCsv), Reply(DialogResult.OK), Type(sFile), Reply(DialogResult.Yes), Reply(DialogResult.Cancel))
        Assert.True(IO.File.Exists(sFile))
        Assert.Equal(sFile, Main.sFile)
        ' The import has already written the file and cut the grid down to the Index column, and
        ' it stops there.
        Assert.Equal({"Totals|"}, Rows())
    End Sub

    <Fact>
    Public Sub ImportCancelledInItsSaveDialogStopsAndDeletesNoFile()
        NewDatabase("before import.vdc", "Name:Text")
        Dim sFile As String = NewPath("saved before import.vdc")
        Run(Sub() Main.SaveAsToolStripMenuItem.PerformClick(), Type(sFile))
        Dim sCsv As String = NewPath("import.csv")
        IO.File.WriteAllText(sCsv, "Name" & vbCrLf & "Apple" & vbCrLf)
        ' Cancelling the save dialog ends the import before anything is written or removed.
        Run(Sub() Main.ImportToolStripMenuItem.PerformClick(),
            Type(sCsv), Reply(DialogResult.OK), Reply(DialogResult.Cancel))
        Assert.True(IO.File.Exists(sFile))
        Assert.Equal(sFile, Main.sFile)
        ' The open database keeps its columns and its file name.
        Assert.Equal({"Index", "Name"}, Main.Grid1.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheDatabaseUnderANewName()
        NewDatabase("first.vdc", "Name:Text")
        AddRecords({"Apple"})
        Dim sFile As String = NewPath("second.vdc")
        Run(Sub() Main.SaveAsToolStripMenuItem.PerformClick(), Type(sFile))
        Run(Sub() Main.OpenToolStripButton.PerformClick(), Type(sFile))
        Assert.Equal({"1|Apple", "Totals|"}, Rows())
    End Sub

    <Fact>
    Public Sub SaveSearchResultsWritesTheSearchTabAsADatabaseOfItsOwn()
        Dim sFile As String = NewDatabase("search.vdc", "Name:Text", "Qty:Number")
        AddRecords({"Apple", "3"}, {"Pear", "4"}, {"Apricot", "5"})
        Dim sResults As String = NewPath("results.vdc")
        Run(Sub()
                ' A search of Name for "ap" with search type 0 opens a tab holding Apple and
                ' Apricot, and that tab is saved as a database of its own.
                Main.ColumnsCmb.SelectedItem = "Name"
                Main.SearchTypeCombo.SelectedIndex = 0
                Main.SearchBox.Text = "ap"
                Main.NewTabToolStripMenuItem.PerformClick()
                Main.SaveSearchResultsToolStripMenuItem.PerformClick()
            End Sub, Type(sResults))
        ' Saving the results leaves the open database's file name unchanged.
        Assert.Equal(sFile, Main.sFile)
        Run(Sub() Main.OpenToolStripButton.PerformClick(), Type(sResults))
        ' The results file totals Qty as 3 + 5 = 8.
        Assert.Equal({"1|Apple|3", "2|Apricot|5", "Totals|0|8"}, Rows())
    End Sub

    <Fact>
    Public Sub NewCancelledInItsSaveDialogLeavesTheOpenDatabaseAndItsFile()
        Dim sFile As String = NewDatabase("cancelled new.vdc", "Name:Text")
        AddRecords({"Apple"})
        Run(Sub() Main.SaveToolStripButton.PerformClick())
        ' Cancelling the save dialog of New leaves the saved file and the records on screen.
        Run(Sub() Main.NewToolStripMenuItem.PerformClick(), Reply(DialogResult.Cancel))
        Assert.True(IO.File.Exists(sFile))
        Assert.Equal({"1|Apple", "Totals|"}, Rows())
    End Sub

    <Fact>
    Public Sub ExitAsksToSaveAndStoresTheFileForTheNextStart()
        Dim sFile As String = NewDatabase("exit.vdc", "Name:Text")
        AddRecords({"Apple"})
        Dim window As MainFrm = Main
        ' Exit asks to save. The Yes saves the file and closes the window.
        Run(Sub() Main.ExitToolStripMenuItem.PerformClick(), Reply(DialogResult.Yes))
        Assert.True(window.IsDisposed)
        ' The path is stored in the Default_File setting when the program exits.
        Assert.Equal(sFile, VisualDatabaseCreator.My.MySettings.Default.Default_File)
        Run(Sub() Main.OpenToolStripButton.PerformClick(), Type(sFile))
        Assert.Equal({"1|Apple", "Totals|"}, Rows())
    End Sub

End Class
