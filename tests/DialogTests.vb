''' <summary>
''' Drives the program's modal dialogs (Database Properties, Entry Options, Edit Data, the
''' calculation editor and About) the way a user would. Each test builds a fresh database, clicks a
''' main-window button that opens a dialog, and passes Run one handler per dialog or prompt, in the
''' order they appear: Type answers a text prompt and Reply answers a message box. InProperties and
''' SelectColumn let a handler pick a column and click buttons before OK closes Database Properties.
''' Assertions then read the grid headers as "text:type tag", the rendered rows, and the main
''' window's dictionaries of formulas, totals, layout elements and entry options.
''' </summary>
Public Class DialogTests

    ''' <summary>Opens Database Properties and runs steps on it, then closes it with OK.</summary>
    Private Shared Function InProperties(ByVal steps As Action(Of PropertiesFrm)) As Action(Of Form)
        ' The dialog arrives as a plain Form and is narrowed to PropertiesFrm for the steps. The
        ' steps run first, so any prompt they raise is answered by the handlers that follow this
        ' one in Run before OK is clicked.
        Return Sub(dialog)
                   steps(dialog)
                   ' OK comes last, so every change the steps made is committed as the dialog
                   ' closes.
                   CType(dialog, PropertiesFrm).OK_Button.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Assigns Selected on every item rather than only the match. The named column ends up as the
    ''' only selection, and a name matching no item leaves nothing selected.
    ''' </summary>
    Private Shared Sub SelectColumn(ByVal properties As PropertiesFrm, ByVal sColumn As String)
        For Each item As ListViewItem In properties.ColumnList.Items
            item.Selected = item.Text = sColumn
        Next
    End Sub

    <Fact>
    Public Sub AddColumnAsksForANewNameAndItsType()
        NewDatabase("addcolumn.vdc", "Name:Text")
        AddRecords({"Apple"})
        ' The first Add takes "Unit Price" and two Yes answers and ends as a Money column named
        ' Unit_Price. The second offers the same name again and is answered with OK. The third
        ' offers an empty name. The headers asserted below show that neither of the last two adds
        ' a column.
        Run(Sub() Main.Properties.PerformClick(),
            InProperties(Sub(properties)
                             properties.AddBtn.PerformClick()
                             properties.AddBtn.PerformClick()
                             properties.AddBtn.PerformClick()
                         End Sub),
            Type("Unit Price"), Reply(DialogResult.Yes), Reply(DialogResult.Yes),
            Type("Unit Price"), Reply(DialogResult.OK),
            Type(""))
        Assert.Equal({"Index:Index", "Name:Text", "Unit_Price:Money"}, Main.Grid1.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text & ":" & c.Tag))
        ' The new Money column reads $0.00 both for the record that existed before it and on the
        ' Totals row.
        Assert.Equal({"1|Apple|$0.00", "Totals||$0.00"}, Rows())
    End Sub

    <Fact>
    Public Sub DeleteRenameAndChangeTypeActOnTheGridFormulasTotalsAndLayout()
        NewDatabase("columns.vdc", "Name:Text", "Qty:Number", "Cost:Number", "Total:Number", "Spare:Text")
        AddRecords({"Apple", "2", "1250", "0", "x"}, {"Pear", "3", "12", "0", "y"})
        ' The formula and the layout entry both name Cost, so the rename below can be checked
        ' against them.
        Run(Sub()
                Main.ColumnFormulas.Add("Total", " Cost * Qty ")
                Main.LayoutElements.Add("Cost", "System.Windows.Forms.TextBox|150|17|125|125|Cost|Number|Black|Arial|9")
            End Sub)
        ' Spare is deleted after a Yes, Cost is renamed to Price by the typed name, and the
        ' ToolStripButton3 click on Price takes two Yes answers and leaves Price typed as Money.
        ' Qty is then renamed to its own name.
        Run(Sub() Main.Properties.PerformClick(),
            InProperties(Sub(properties)
                             SelectColumn(properties, "Spare")
                             properties.DeleteBtn.PerformClick()
                             SelectColumn(properties, "Cost")
                             properties.RenameBtn.PerformClick()
                             SelectColumn(properties, "Price")
                             properties.ToolStripButton3.PerformClick()
                             ' A rename to the same name, of a column that a formula uses, changes nothing.
                             SelectColumn(properties, "Qty")
                             properties.RenameBtn.PerformClick()
                         End Sub),
            Reply(DialogResult.Yes),
            Type("Price"),
            Reply(DialogResult.Yes), Reply(DialogResult.Yes),
            Type("Qty"))
        Assert.Equal({"Index:Index", "Name:Text", "Qty:Number", "Price:Money", "Total:Number"}, Main.Grid1.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text & ":" & c.Tag))
        ' The old Cost values 1250 and 12 show as $12.50 and $12.00 once the column is Money.
        Assert.Equal({"1|Apple|2|$12.50|0", "2|Pear|3|$12.00|0", "Totals||5|0|0"}, Rows())
        ' The rename is carried into the formula text, and the spaces around the names are kept.
        Assert.Equal(" Price * Qty ", Main.ColumnFormulas("Total"))
        ' TotaledColumns and LayoutElements are keyed by column name, so the rename must move
        ' their entries too.
        Assert.True(Main.TotaledColumns.ContainsKey("Price"))
        Assert.True(Main.LayoutElements.ContainsKey("Price"))
    End Sub

    <Fact>
    Public Sub RecalculateTotalsAddsUpTheCheckedColumnsOfTheActiveRows()
        NewDatabase("totals.vdc", "Name:Text", "Qty:Number", "Price:Money")
        AddRecords({"Apple", "2", "$1.50"}, {"Pear", "3", "$2.00"})
        ' Checking a grid row marks that record as inactive.
        Run(Sub() Main.Grid1.Items(1).Checked = True)
        Run(Sub() Main.Properties.PerformClick(),
            InProperties(Sub(properties)
                             ' Unticking ColumnList item 1 takes Qty out of the totaled columns,
                             ' and Button1 recalculates. In the result only Apple's $1.50 is
                             ' added, because Pear is inactive, and Qty totals 0.
                             properties.ColumnList.Items(1).Checked = False
                             properties.Button1.PerformClick()
                         End Sub))
        Assert.Equal("Totals|0|0|$1.50|0", Rows().Last())
        Assert.Equal({"Price"}, Main.TotaledColumns.Values.Cast(Of String))
    End Sub

    ''' <summary>Sets a column's entry option in Entry Options, as the user picks it.</summary>
    Private Shared Sub SetEntryOption(ByVal sColumn As String, ByVal sKind As String, ByVal sValues As String)
        Run(Sub() Main.Properties.PerformClick(),
            InProperties(Sub(properties)
                             SelectColumn(properties, sColumn)
                             properties.EntryOptionsBtn.PerformClick()
                         End Sub),
            Sub(dialog)
                Dim options As EntryOptionsFrm = dialog
                ' The label is checked to confirm that the options being set belong to the column
                ' picked in Properties.
                Assert.Equal(sColumn, options.ColumnLbl.Text)
                ' The kind is matched against each radio button's Tag. If no button carries that
                ' tag, First throws and the test fails.
                options.OptionsBox.Controls.Cast(Of RadioButton).First(Function(o) CStr(o.Tag) = sKind).Checked = True
                ' For a LIST the values go one per line. For a SERIAL the value is the starting
                ' number.
                options.ValuesBox.Text = sValues
                options.OK_Button.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub EntryOptionsTakeEffectInTheEditDataForm()
        NewDatabase("entry.vdc", "Kind:Text", "When:Date", "Code:Text", "No:Number", "Shop:Text")
        SetEntryOption("Kind", "LIST", "Fruit" & vbCrLf & "Nut")
        SetEntryOption("When", "DATE", "")
        SetEntryOption("Code", "UNIQUE", "")
        SetEntryOption("No", "SERIAL", "41")
        SetEntryOption("Shop", "STATIC", "Market")
        ' An entry option is stored as column|kind, followed by each line of values as a field of
        ' its own.
        Assert.Equal("Kind|LIST|Fruit|Nut", Main.EntryOptions("Kind"))
        Assert.Equal("No|SERIAL|41", Main.EntryOptions("No"))

        Run(Sub() Main.EditRecordBtn.PerformClick(),
            Sub(dialog)
                Dim edit As editFrm = dialog
                ' Labels are skipped, so boxes(i) lines up with column i: Kind, When, Code, No,
                ' Shop.
                Dim boxes As Control() = edit.FlowLayoutPanel1.Controls.Cast(Of Control).Where(Function(c) Not TypeOf c Is Label).ToArray()
                Assert.IsType(Of ComboBox)(boxes(0))
                Assert.Equal({"Fruit", "Nut"}, CType(boxes(0), ComboBox).Items.Cast(Of String))
                ' NewRecord fills in the defaults: today's date for When, 41 + 1 = 42 for the
                ' serial No, and the static Market for Shop.
                edit.NewRecord.PerformClick()
                Assert.Equal(CStr(Date.Today), boxes(1).Text)
                Assert.Equal("42", boxes(3).Text)
                Assert.Equal("Market", boxes(4).Text)
                boxes(0).Text = "Nut"
                boxes(2).Text = "A1"
                ' Add stores the record and shows the next serial, 43.
                edit.NewToolStripButton.PerformClick()
                Assert.Equal("43", boxes(3).Text)
                boxes(2).Text = "A1"
                ' With A1 still typed in Code, NewRecord raises a prompt that takes the first No,
                ' and Code is left empty.
                edit.NewRecord.PerformClick()
                Assert.Equal("", boxes(2).Text)
                ' Add asks before a second A1 is added; No adds nothing.
                boxes(2).Text = "A1"
                edit.NewToolStripButton.PerformClick()
                Assert.Equal("", boxes(2).Text)
                edit.Close()
            End Sub, Reply(DialogResult.No), Reply(DialogResult.No))
        ' Only the first Add reached the grid, with the values shown when it was pressed.
        Assert.Equal("1|Nut|" & CStr(Date.Today) & "|A1|42|Market", Rows()(0))
        Assert.Equal(2, Main.Grid1.Items.Count)
        ' The stored serial is 42, not the 43 on screen, because no record using 43 was added.
        Assert.Equal("No|SERIAL|42", Main.EntryOptions("No"))
    End Sub

    <Fact>
    Public Sub EditDataUpdateKeepsTheListValueOfTheRecordMovedTo()
        NewDatabase("editlist.vdc", "Name:Text", "Status:Text")
        SetEntryOption("Status", "LIST", "Open" & vbCrLf & "Closed" & vbCrLf & "Pending")
        AddRecords({"Apple", "Closed"}, {"Durian", "Open"})
        Run(Sub() Main.EditRecordBtn.PerformClick(),
            Sub(dialog)
                Dim edit As editFrm = dialog
                edit.homeBtn.PerformClick()
                edit.nextBtn.PerformClick()
                ' Moving to Durian shows its own list value, Open, rather than the value left from
                ' the record before it.
                Assert.Equal("Open", edit.FlowLayoutPanel1.Controls("Status").Text)
                edit.FlowLayoutPanel1.Controls("Name").Text = "Durians"
                edit.updateBtn.PerformClick()
                edit.Close()
            End Sub)
        Assert.Equal("2|Durians|Open", Rows()(1))
    End Sub

    <Fact>
    Public Sub EditDataAddsUpdatesAndDeletesRecordsAndMovesBetweenThem()
        Dim sFile As String = NewDatabase("edit.vdc", "Name:Text", "Qty:Number", "Price:Money", "Total:Money")
        ' Total is a formula, so the update below must recompute it from the edited Qty and Price.
        Run(Sub() Main.ColumnFormulas.Add("Total", " Price * Qty "))
        AddRecords({"Apple", "2", "$1.50", ""}, {"Pear", "3", "$2.00", ""}, {"Fig", "1", "$4.00", ""})
        Run(Sub() Main.EditRecordBtn.PerformClick(),
            Sub(dialog)
                Dim edit As editFrm = dialog
                Dim box As Func(Of String, Control) = Function(sName) edit.FlowLayoutPanel1.Controls(sName)
                ' DrawsText checks that the first caption label on the Edit Data form actually
                ' paints its text.
                Assert.True(DrawsText(edit.FlowLayoutPanel1.Controls.OfType(Of Label).First()))
                ' Last goes to Fig, Next stays on Fig, and Back reaches Pear. Home then reaches
                ' Apple, Back stays on Apple, and Next returns to Pear.
                edit.lastBtn.PerformClick()
                Assert.Equal("Fig", box("Name").Text)
                ' Next on the last record and Back on the first stay where they are.
                edit.nextBtn.PerformClick()
                edit.backBtn.PerformClick()
                Assert.Equal("Pear", box("Name").Text)
                edit.homeBtn.PerformClick()
                Assert.Equal("Apple", box("Name").Text)
                edit.backBtn.PerformClick()
                edit.nextBtn.PerformClick()
                box("Qty").Text = "4"
                box("Price").Text = "2.5"
                ' The focus events are raised directly. Leaving the Money box turns the typed 2.5
                ' into $2.50.
                Raise(box("Price"), "OnGotFocus", EventArgs.Empty)
                Raise(box("Price"), "OnLostFocus", EventArgs.Empty)
                Assert.Equal("$2.50", box("Price").Text)
                ' Update writes Pear's new values to the grid. Home then moves to Apple, and Apple
                ' is deleted.
                edit.updateBtn.PerformClick()
                edit.homeBtn.PerformClick()
                edit.deleteRowBtn.PerformClick()
                ' Once the last record is deleted, the Totals row is left where it was; a second
                ' Delete leaves it.
                edit.lastBtn.PerformClick()
                edit.deleteRowBtn.PerformClick()
                edit.deleteRowBtn.PerformClick()
                edit.SaveToolStripButton.PerformClick()
                edit.Close()
            End Sub)
        ' Pear keeps Index 2 in the grid, and Total is 4 × $2.50 = $10.00. Only Pear is left to
        ' total.
        Assert.Equal({"2|Pear|4|$2.50|$10.00", "Totals||4|$2.50|$10.00"}, Rows())
        Run(Sub() Main.OpenToolStripButton.PerformClick(), Type(sFile))
        ' Reopening the saved file numbers the rows from 1 again.
        Assert.Equal({"1|Pear|4|$2.50|$10.00", "Totals||4|$2.50|$10.00"}, Rows())
    End Sub

    <Fact>
    Public Sub TheCalculationEditorBuildsAFormulaAndRecalculatesEveryRow()
        NewDatabase("calc.vdc", "Name:Text", "Qty:Number", "Price:Money", "Total:Money", "Tax:Money", "Gross:Money")
        AddRecords({"Apple", "2", "$1.50", "", "", ""}, {"Pear", "x", "$2.00", "x", "", ""})
        ' Formulas that use Total, entered before Total's own.
        Run(Sub()
                Main.ColumnFormulas.Add("Tax", " Total * 0.1 ")
                Main.ColumnFormulas.Add("Gross", " Total + Tax ")
            End Sub)
        ' In the handler, Price and Times build "Price * ", the digit 0 is taken away again by
        ' Back, and Qty, Plus, 1, period and 5 complete the formula. Apply takes the Yes and
        ' Recalculate takes the OK.
        Run(Sub() Main.ToolStripButton5.PerformClick(),
            Sub(dialog)
                Dim calc As CalcFrm = dialog
                calc.ColumnList.SelectedItem = "Total"
                calc.CurrentColumns.SelectedItem = "Price"
                calc.TimesBtn.PerformClick()
                calc.Digit0Btn.PerformClick()
                calc.BackBtn.PerformClick()
                calc.CurrentColumns.SelectedItem = "Qty"
                calc.PlusBtn.PerformClick()
                calc.Digit1Btn.PerformClick()
                calc.PeriodBtn.PerformClick()
                calc.Digit5Btn.PerformClick()
                Assert.Equal("Price * Qty + 1.5", calc.FormulaBox.Text)
                calc.ApplyFormulaBtn.PerformClick()
                calc.RecalculateBtn.PerformClick()
                calc.OK_Button.PerformClick()
            End Sub, Reply(DialogResult.Yes), Reply(DialogResult.OK))
        ' The formula is stored with a space at each end, the same way the formulas entered
        ' directly are written.
        Assert.Equal(" Price * Qty + 1.5 ", Main.ColumnFormulas("Total"))
        ' Total was added last, yet it now comes first. Tax and Gross read Total, so it must be
        ' computed before them.
        Assert.Equal({"Total", "Tax", "Gross"}, Main.ColumnFormulas.Keys)
        ' Pear's Qty and Total are not numbers, so each of its formulas fails.
        Assert.Equal({"1|Apple|2|$1.50|$4.50|$0.45|$4.95", "2|Pear|x|$2.00|x|0|0"}, Rows().Take(2))
        ' The row whose formulas failed is painted red.
        Assert.Equal({Color.White, Color.Red}, Main.Grid1.Items.Cast(Of ListViewItem).Take(2).Select(Function(item) item.BackColor))
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsTitleVersionAndDescription()
        Run(Sub() Main.AboutToolStripMenuItem.PerformClick(),
            Sub(dialog)
                Dim about As AboutBox1 = dialog
                Assert.Equal("VisualDatabaseCreator", about.LabelProductName.Text)
                Assert.Equal("Version 1.0.0.0", about.LabelVersion.Text)
                Assert.Contains("single-table database", about.TextBoxDescription.Text)
                about.OKButton.PerformClick()
            End Sub)
    End Sub

End Class
