''' <summary>
''' Printing on the stand-in PDF printer that stubs/printer.sh sets up: its pages land as PDF files
''' under ~/PDF, read back with pdftotext, or with OCR where a page is a picture.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' The stub printer writes its PDFs into this folder. PrintedPdf finds the file a print made by
    ''' comparing the folder's listing before and after the steps.
    ''' </summary>
    Private Shared ReadOnly PdfFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    ''' <summary>Runs steps that print, then gives the PDF they made.</summary>
    Private Shared Function PrintedPdf(ByVal steps As Action, ParamArray answers As Action(Of Form)()) As String
        ' The folder is created if needed, so the listing below does not throw before the first
        ' print ever lands.
        IO.Directory.CreateDirectory(PdfFolder)
        ' Files already present are taken as a baseline. A PDF left by an earlier test, or by an
        ' earlier print in the same test, is then never mistaken for this print's output.
        Dim before As String() = IO.Directory.GetFiles(PdfFolder)
        Run(steps, answers)
        ' The PDF is written by a process outside the program, so it can appear after Run has
        ' returned. The loop checks every 250 ms for up to 30 s, about 120 checks.
        Dim waitUntil As Date = Now.AddSeconds(30)
        Dim sPdf As String = Nothing
        Do While sPdf Is Nothing AndAlso Now < waitUntil
            Threading.Thread.Sleep(250)
            sPdf = IO.Directory.GetFiles(PdfFolder).Except(before).FirstOrDefault()
        Loop
        ' Null here means no new file appeared within the 30 seconds, so nothing reached the
        ' printer.
        Assert.NotNull(sPdf)
        ' The half second gives the printer time to finish writing the file before pdftotext,
        ' pdfinfo or pdftoppm reads it.
        Threading.Thread.Sleep(500)
        Return sPdf
    End Function

    ''' <summary>Runs steps that print, then gives the text of the PDF they made.</summary>
    Private Shared Function PrintedText(ByVal steps As Action, ParamArray answers As Action(Of Form)()) As String
        ' -layout keeps each cell in its column, so a row comes out as cells separated by spaces,
        ' which patterns such as "Apple\s+2" rely on. The final "-" sends the text to standard
        ' output for Output to return, and the quotes keep paths with spaces whole.
        Return Output("pdftotext", "-layout """ & PrintedPdf(steps, answers) & """ -")
    End Function

    ''' <summary>Runs a program to its end and gives what it printed.</summary>
    Private Shared Function Output(ByVal sProgram As String, ByVal sArguments As String) As String
        ' Shell execute must be off to redirect output. The output is read to its end before
        ' waiting, since waiting first could stall a program that fills the pipe.
        Using program As Process = Process.Start(New ProcessStartInfo(sProgram, sArguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim sOutput As String = program.StandardOutput.ReadToEnd()
            program.WaitForExit()
            Return sOutput
        End Using
    End Function

    ''' <summary>Sets the Spreadsheet Printing Options as a user picks them.</summary>
    Private Shared Sub SetPrintOptions(ByVal sTitle As String, ByVal bInactive As Boolean, ByVal iFontSize As Integer, ParamArray columns As String())
        Run(Sub() Main.SpreadToolStripMenuItem.PerformClick(),
            Sub(dialog)
                ' The assignment casts the dialog, so a different dialog throws, and Run reports
                ' that as the test's failure.
                Dim options As PrintOptions = dialog
                ' Each listed column ends up checked exactly when its text is among the requested
                ' names, so earlier choices never carry over. For example, with "Name" and "Qty"
                ' asked and the items Name, Qty and Secret, only Secret is left unchecked.
                For i As Integer = 0 To options.PrintedList.Items.Count - 1
                    options.PrintedList.SetItemChecked(i, columns.Contains(CStr(options.PrintedList.Items(i))))
                Next
                options.TitleBox.Text = sTitle
                options.FontNumber.Value = iFontSize
                options.PrintInactiveChk.Checked = bInactive
                options.BoldChk.Checked = True
                options.LinesChk.Checked = True
                options.OK_Button.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub PrintPutsTheTitleAndThePrintedColumnsOfTheActiveRowsOnThePrinter()
        NewDatabase("print.vdc", "Name:Text", "Qty:Number", "Secret:Text")
        AddRecords({"Apple", "2", "hidden"}, {"Pear", "3", "hidden"}, {"Fig", "4", "hidden"})
        ' Checking row 1, Pear, makes it inactive. With inactive rows left out by the options
        ' below, Pear must be missing from the printout.
        Run(Sub() Main.Grid1.Items(1).Checked = True)
        SetPrintOptions("Fruit List", False, 10, "Name", "Qty")
        ' OK copies the title into MainFrm, where the print reads it.
        Assert.Equal("Fruit List", Main.ReportTitle)

        ' Reply(OK) answers the Print dialog the menu item opens, and the pages then go to the
        ' stub printer.
        Dim sText As String = PrintedText(Sub() Main.PrintToolStripMenuItem.PerformClick(), Reply(DialogResult.OK))
        Assert.Contains("Fruit List", sText)
        Assert.Matches("Name\s+Qty", sText)
        Assert.Matches("Apple\s+2", sText)
        Assert.Matches("Fig\s+4", sText)
        ' "hidden" fills only the Secret column, which is not among the printed columns.
        Assert.DoesNotContain("Pear", sText)
        Assert.DoesNotContain("hidden", sText)
    End Sub

    <Fact>
    Public Sub PrintPreviewLaysOutThePagesInThePreviewDialog()
        NewDatabase("preview.vdc", "Name:Text")
        AddRecords({"Apple"})
        Run(Sub() Main.ToolStripButton3.PerformClick(),
            Sub(dialog)
                Assert.IsType(Of PrintPreviewDialog)(dialog)
                dialog.Close()
            End Sub)
        ' With one record, the page counter ends at 2 and the record index at the grid's count,
        ' one past the pages laid out, as the page-count test also checks with iAll + 1.
        Assert.Equal(2, Main.iPages)
        Assert.Equal(Main.Grid1.Items.Count, Main.iRecord)
    End Sub

    <Fact>
    Public Sub PrintAfterAPreviewStillReachesThePrinter()
        NewDatabase("print after preview.vdc", "Name:Text")
        AddRecords({"Apple"})
        SetPrintOptions("", False, 10, "Name")
        ' The preview runs the counters to their end first. The print after it must still lay out
        ' the record from the start.
        Run(Sub() Main.ToolStripButton3.PerformClick(), Sub(dialog) dialog.Close())
        Assert.Contains("Apple", PrintedText(Sub() Main.PrintToolStripMenuItem.PerformClick(), Reply(DialogResult.OK)))
    End Sub

    <Fact>
    Public Sub PagesFollowOnAndSelectedOrInactiveRowsAreLeftOut()
        NewDatabase("pages.vdc", "Name:Text")
        ' Twenty-four rows in a 72-point font span several pages. Passing True prints the inactive
        ' rows too, so every row counts toward iAll.
        AddRecords(Enumerable.Range(1, 24).Select(Function(i) New String() {"Row" & i}).ToArray())
        SetPrintOptions("", True, 72, "Name")
        ' The number of pages that reached the printer.
        Dim pages As Func(Of Action, Integer) = Function(steps) CInt(Text.RegularExpressions.Regex.Match(Output("pdfinfo", """" & PrintedPdf(steps, Reply(DialogResult.OK)) & """"), "Pages:\s+(\d+)").Groups(1).Value)
        ' The lambda prints, runs pdfinfo on the new PDF and parses the number after "Pages:". The
        ' toolbar button opens the same Print dialog as the menu item.
        Dim iAll As Integer = pages(Sub() Main.PrintToolStripButton.PerformClick())
        Assert.True(iAll > 2, iAll & " pages")
        Assert.Equal(iAll + 1, Main.iPages)
        Assert.Equal(Main.Grid1.Items.Count, Main.iRecord)

        ' Only rows 3 and 20 are printed, which fits on one page. bSelected is false afterwards,
        ' so later prints cover every row again.
        Assert.Equal(1, pages(Sub()
                                  Main.Grid1.Items(3).Selected = True
                                  Main.Grid1.Items(20).Selected = True
                                  Main.SelectedEntriesToolStripMenuItem.PerformClick()
                              End Sub))
        Assert.False(Main.bSelected)
        ' A cancel in the Print dialog prints nothing, and the next print has all rows again.
        Run(Sub()
                ' Zeroing the counter lets the assertion below show that a cancelled print laid
                ' out no page.
                Main.iPages = 0
                Main.SelectedEntriesToolStripMenuItem.PerformClick()
            End Sub, Reply(DialogResult.Cancel))
        Assert.Equal(0, Main.iPages)
        Assert.False(Main.bSelected)

        ' Inactive rows are now left out. Checking rows 0 to 15 leaves 8 of the 24, which must
        ' take fewer pages than all of them.
        SetPrintOptions("", False, 72, "Name")
        Dim iActive As Integer = pages(Sub()
                                           For i As Integer = 0 To 15
                                               Main.Grid1.Items(i).Checked = True
                                           Next
                                           Main.PrintToolStripMenuItem.PerformClick()
                                       End Sub)
        Assert.True(iActive < iAll, iActive & " of " & iAll & " pages")
    End Sub

    <Fact>
    Public Sub PageSetupOpensForTheGridsDocument()
        NewDatabase("pagesetup.vdc", "Name:Text")
        Run(Sub() Main.PageSetupToolStripMenuItem.PerformClick(), Reply(DialogResult.OK))
        ' Page Setup edits the very PrintDocument the preview uses, so its settings reach the
        ' grid's print and preview.
        Assert.Same(Main.PreviewDocument, Main.PageSetupDialog1.Document)
    End Sub

    <Fact>
    Public Sub FormViewPrintsAndPreviewsItsFieldsWithTheRecordsValues()
        NewDatabase("formprint.vdc", "Name:Text")
        AddRecords({"Apple"})
        ' The preview's page is saved to this bitmap, then read by OCR after the steps.
        Dim sPreview As String = NewPath("formpreview.dib")
        ' The first answer works in the layout form. Its print button sends the page to the
        ' printer with no dialog, because the only further dialog is the preview, which the second
        ' answer takes.
        Dim sPdf As String = PrintedPdf(Sub() Main.ToolStripButton4.PerformClick(),
            Sub(dialog)
                Dim layout As LayoutFrm = dialog
                layout.LockButton.PerformClick()
                ' The first Edit item puts a control named "Name" on the design canvas, which is
                ' what the lookup below finds.
                layout.EditStrip.DropDownItems(0).PerformClick()
                ' Clear of the rulers, which stay where they are when the preview moves the canvas left.
                layout.DesignBox.Controls("Name").Left = 300
                layout.LockButton.PerformClick()
                layout.PrintToolStripButton.PerformClick()
                layout.PrintPrevewToolStripMenuItem.PerformClick()
                ' The preview's click returns only after the second answer has closed the preview,
                ' so printing and previewing are both done by here.
                layout.Close()
            End Sub,
            Sub(dialog)
                ' The preview's page, laid out again through a controller that keeps it.
                Dim document As PrintDocument = CType(dialog, PrintPreviewDialog).Document
                ' This controller renders pages to in-memory images rather than to a printer, so
                ' the preview's page can be captured.
                Dim pages As New PreviewPrintController()
                document.PrintController = pages
                document.Print()
                pages.GetPreviewPageInfo()(0).Image.Save(sPreview, Imaging.ImageFormat.Bmp)
                dialog.Close()
            End Sub)
        ' The pages are pictures of the form, read back with OCR.
        Dim sPage As String = NewPath("formprint")
        ' pdftoppm renders at 300 dpi; -singlefile writes only the first page, named by the given
        ' prefix plus ".ppm", which tesseract reads next.
        Output("pdftoppm", "-r 300 -singlefile """ & sPdf & """ """ & sPage & """")
        Assert.Contains("Apple", Output("tesseract", """" & sPage & ".ppm"" -"))
        Dim sPreviewText As String = Output("tesseract", """" & sPreview & """ -")
        Assert.Contains("Apple", sPreviewText)
        ' The preview must show the record's value but not the "Update Record" text.
        Assert.DoesNotContain("Update Record", sPreviewText)
    End Sub

End Class
