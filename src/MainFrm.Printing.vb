' Prints the grid one page at a time and handles the main form's toolbar, menu, tab and in-place
' cell editing events. PreviewDocument_PrintPage keeps its place across pages in the fields
' iRecord, iPages and bSelected. It never resets iRecord or iPages, so they must be set before a
' print run starts. Deleting rows and editing a cell both adjust the running totals through
' UpdateTotals and then refresh the status bar through UpdatePanels. Cell editing takes two steps:
' Grid1_MouseUp places CellEditBox over the clicked cell and records CellListItem and CellEditInt,
' and CellEditBox_KeyDown writes the text back when Enter is pressed.
Imports System.Math

Partial Public Class MainFrm : Inherits Form

#Region " Print Preview "
    ''' <summary>
    ''' Draws one page per call and sets HasMorePages to ask for the next one. Each line is built as
    ''' fixed-width text in Courier New, so columns line up by character count rather than by
    ''' measured pixels.
    ''' </summary>
    Private Sub PreviewDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PreviewDocument.PrintPage
        Dim font, cellFont As Font
        Dim topMargin, bottomMargin As Single
        Dim gfx As Graphics
        Dim column As ColumnHeader
        Dim sLine, sText As String
        Dim iLine, icolumn, iColWidth As Integer
        Dim iColX, cx, ScreenDpi As Single
        Dim pen As System.Drawing.Pen
        Dim Point, Point1 As Drawing.Point
        Dim iLinesPerPage As Single = 0
        Dim ListItem As ListViewItem
        Dim yPos As Single
        Dim PrintGrid As ListView
        Dim colNumC As Single
        Dim sSizeF As SizeF
        Dim ColHdrTop As Single = 0
        Dim bFiltered As Boolean

        iLine = 0 : iColX = e.MarginBounds.Left                 'Initialize Printing variables
        bottomMargin = e.MarginBounds.Bottom : topMargin = e.MarginBounds.Top
        sLine = "" : PrintGrid = Grid1

        ' Printing follows the selected tab, so a search tab prints its own filtered list instead
        ' of Grid1.
        bFiltered = TabControl1.TabPages(TabControl1.SelectedIndex).Controls.ContainsKey("SearchList")   'Check if the main grid1 or the filtered grid is being printed
        If bFiltered Then PrintGrid = TabControl1.TabPages(TabControl1.SelectedIndex).Controls("SearchList")

        font = New Font("Courier New", FontSize, FontStyle.Bold)    'Column headers and title font
        cellFont = New Font("Courier New", FontSize, FontStyle.Regular)   'Cell font
        ' Only data rows count toward this limit, because the header line sits above the top
        ' margin. For example, a 900-unit margin height with an 18-unit line height gives 50 rows.
        iLinesPerPage = e.MarginBounds.Height / cellFont.GetHeight(e.Graphics)
        ' Subtracting half a line height from the middle of the top margin centres the title
        ' vertically in that strip.
        ColHdrTop = topMargin / 2 - cellFont.GetHeight(e.Graphics) / 2
        sSizeF = e.Graphics.MeasureString(ReportTitle, cellFont)
        cx = ((e.MarginBounds.Width - sSizeF.Width) / 2) + iColX
        e.Graphics.DrawString(ReportTitle, font, Brushes.Black, cx, ColHdrTop, New StringFormat) 'Draw Report Title (black)
        sSizeF = e.Graphics.MeasureString(Str(iPages), cellFont)
        cx = ((e.MarginBounds.Width - sSizeF.Width) / 2) + iColX
        ' Finds the midpoint between the bottom margin and the page edge. For example, with a page
        ' bottom of 1100 and a margin bottom of 1000, the page number is centred on 1050.
        ColHdrTop = (e.PageBounds.Bottom - bottomMargin) / 2 + bottomMargin - cellFont.GetHeight(e.Graphics) / 2
        e.Graphics.DrawString(iPages, font, Brushes.Black, cx, ColHdrTop, New StringFormat)   'Draw page number (black)
        gfx = PrintGrid.CreateGraphics() : ScreenDpi = gfx.DpiX  'Get image to mimic screen 
        colNumC = e.Graphics.DpiX / ScreenDpi
        gfx.Dispose()

        ' Columns are visited in display order, 1 to Count-1, so a column the user dragged prints
        ' where it appears on screen. Display position 0 is never printed.
        For icolumn = 1 To PrintGrid.Columns.Count - 1  'Set up column headers
            For Each column In PrintGrid.Columns       'Find where column has been moved to
                If column.DisplayIndex = icolumn Then Exit For
            Next
            sText = column.Text             'Column header text to print 
            ' Converts the on-screen pixel width to a character count. For example, a width of 100
            ' with FontSize 10 gives 10 characters.
            iColWidth = (column.Width / FontSize)  'set to width on form
            If column.Index <> 0 And PrintedColumns.ContainsValue(column.Text) Then
                If column.Tag = "Number" Or column.Tag = "Money" Then
                    ' Number and Money columns are right-aligned by PadLeft, and other columns are
                    ' left-aligned by PadRight. Text longer than the width is cut by LSet: with a
                    ' width of 10, "Description long" becomes "Descriptio".
                    If Len(sText) > iColWidth Then sText = LSet(sText, iColWidth) Else sText = sText.PadLeft(iColWidth)
                Else
                    If Len(sText) > iColWidth Then sText = LSet(sText, iColWidth) Else sText = sText.PadRight(iColWidth)
                End If
                sLine = sLine & sText & " "
            End If
        Next

        ' The header line goes one line height above the top margin, so it sits directly over the
        ' first row.
        ColHdrTop = e.MarginBounds.Top - cellFont.GetHeight(e.Graphics)   'line just above the printed rows
        If My.Settings.Bold_Headers Then      'Column header line 
            e.Graphics.DrawString(sLine, font, Brushes.Black, iColX, ColHdrTop, New StringFormat)
        Else                                'Or not bold
            e.Graphics.DrawString(sLine, cellFont, Brushes.Black, iColX, ColHdrTop, New StringFormat)
        End If

        ' iLine advances only for rows actually drawn, so skipped records do not leave gaps on the
        ' page.
        While iLine < iLinesPerPage

            ' Once every item has been consumed, the run ends and selection-only printing is
            ' switched off for the next run.
            If iRecord = PrintGrid.Items.Count Then
                e.HasMorePages = False : bSelected = False
                Exit While
            End If

            ListItem = PrintGrid.Items(iRecord) 'gets printed row

            ' iRecord advances even for skipped rows, so the next page resumes after the last
            ' record examined.
            iRecord += 1            'Increment record to be printed
            ' Checked rows are left out unless Print_Inactive is set. When bSelected is on,
            ' unselected rows are also left out.
            If My.Settings.Print_Inactive = False And ListItem.Checked Then
            ElseIf bSelected And Not ListItem.Selected Then
            Else

                ' Rows are placed from the top margin downward, one cell-font line height apart.
                yPos = topMargin + (iLine * cellFont.GetHeight(e.Graphics))

                sLine = Nothing : sText = Nothing
                For icolumn = 1 To PrintGrid.Columns.Count - 1  'Set up row cells
                    For Each column In PrintGrid.Columns       'Find where column has been moved to
                        If column.DisplayIndex = icolumn Then Exit For
                    Next
                    If column.Index <> 0 And PrintedColumns.ContainsValue(column.Text) Then

                        sText = ListItem.SubItems(column.Index).Text
                        iColWidth = (column.Width / FontSize)
                        If column.Tag = "Number" Or column.Tag = "Money" Then
                            If Len(sText) > iColWidth Then sText = LSet(sText, iColWidth) Else sText = sText.PadLeft(iColWidth)
                        Else
                            If Len(sText) > iColWidth Then sText = LSet(sText, iColWidth) Else sText = sText.PadRight(iColWidth)
                        End If
                        sLine = sLine & sText & " "

                    End If
                Next

                ' Checked rows that do print are drawn in red so they stand out from black active
                ' rows.
                If ListItem.Checked Then
                    e.Graphics.DrawString(sLine, cellFont, Brushes.Red, iColX, yPos, New StringFormat)
                Else
                    e.Graphics.DrawString(sLine, cellFont, Brushes.Black, iColX, yPos, New StringFormat)
                End If

                If My.Settings.Print_Lines Then
                    pen = New System.Drawing.Pen(Drawing.Color.Black, 1)
                    ' The rule sits 2 units above the bottom of the row's line, and the Totals row
                    ' gets no rule.
                    Point = New Drawing.Point(e.MarginBounds.Left, yPos + cellFont.Height - 2)
                    Point1 = New Drawing.Point(e.MarginBounds.Right, yPos + cellFont.Height - 2)
                    If ListItem.Text <> "Totals" Then
                        e.Graphics.DrawLine(pen, Point, Point1)
                    End If
                    pen.Dispose()
                End If

                iLine = iLine + 1

            End If

            ' HasMorePages is set after every record, so its final value comes from the last
            ' record looked at on this page.
            If iRecord < PrintGrid.Items.Count Then
                e.HasMorePages = True
            Else : e.HasMorePages = False : bSelected = False
            End If

        End While
        ' The page number goes up once per page, and the next call prints the new value.
        iPages += 1             ' Increment page number
        font.Dispose()
        cellFont.Dispose()
    End Sub
#End Region

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        LayoutFrm.ShowDialog()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton5.Click
        CalcFrm.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        ' Reuses the Print Preview menu handler.
        PrintPreviewToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub DeleteBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteBtn.Click
        Dim bRecalculate As Boolean
        Dim ListItem As ListViewItem

        ' For more than 1000 selected rows, the per-row totals update is skipped and the totals
        ' are rebuilt once after all removals.
        If Grid1.SelectedItems.Count > 1000 Then bRecalculate = True  'Too many rows to update totals one by one
        For Each ListItem In Grid1.SelectedItems
            ' The Totals row is never deleted.
            If ListItem.Text <> "Totals" Then
                ' Each row is unchecked before its values are taken out of the totals and before
                ' it is removed.
                If ListItem.Checked Then ListItem.Checked = False
                If Not bRecalculate Then UpdateTotals(Grid1, ListItem, False)
                Grid1.Items.Remove(ListItem)
                ' Lets the window repaint and respond during long deletions.
                Application.DoEvents()
            End If
        Next
        If bRecalculate Then RecalculateTotals()
        UpdatePanels(1)
    End Sub

    ''' <summary>
    ''' Does nothing until a file name is known. iStatus 1 to 5 picks the document message, and any
    ''' other value leaves that panel unchanged.
    ''' </summary>
    Public Sub UpdatePanels(ByVal iStatus As Integer)
        Dim fileInfo As System.IO.FileInfo

        If sFile Is Nothing Then
        Else
            fileInfo = My.Computer.FileSystem.GetFileInfo(sFile)
            If fileInfo.Exists Then
                If fileInfo.Length > 1000 Then
                    ' Sizes above 1000 bytes show in KB to one decimal, so 2345 bytes gives "2.3
                    ' KB".
                    SizePanel.Text = "Filesize: " & Round(fileInfo.Length / 1000, 1) & " KB"
                Else
                    SizePanel.Text = "Filesize: " & fileInfo.Length & " bytes"
                End If
            End If
            Me.Text = Me.ProductName & " - " & sFile
            InactivePanel.Text = "Inactive Items: " & Grid1.CheckedItems.Count
            ' The record count is one less than the number of items the grid holds.
            RecordCountPanel.Text = CStr(Grid1.Items.Count - 1) & " records."
            ColumnCount.Text = CStr(Grid1.Columns.Count) & " columns."
            If iStatus = 1 Then DocumentPanel.Text = "Document Modified"
            If iStatus = 2 Then DocumentPanel.Text = "Document Saved"
            If iStatus = 3 Then DocumentPanel.Text = "Document Opened"
            If iStatus = 4 Then DocumentPanel.Text = "Document Error"
            If iStatus = 5 Then DocumentPanel.Text = "Document Ready"
        End If
    End Sub

    Private Sub Properties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Properties.Click
        PropertiesFrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies only the first selected row, in Columns collection order rather than display order,
    ''' and skips column 0.
    ''' </summary>
    Private Sub CopyToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton11.Click
        Dim sLine As String = ""
        Dim column As ColumnHeader
        Dim sText As String
        Dim iColWidth As Integer

        If Grid1.SelectedItems.Count = 0 Then Exit Sub
        For Each column In Grid1.Columns
            If column.Index <> 0 Then
                sText = Grid1.SelectedItems(0).SubItems(column.Index).Text
                ' Uses a fixed divisor of 10 instead of FontSize, so the widths match printing
                ' only when FontSize is 10.
                iColWidth = CInt(column.Width / 10)
                If column.Tag = "Number" Or column.Tag = "Money" Then
                    If Len(sText) > iColWidth Then sText = LSet(sText, iColWidth) Else sText = sText.PadLeft(iColWidth)
                Else
                    If Len(sText) > iColWidth Then sText = LSet(sText, iColWidth) Else sText = sText.PadRight(iColWidth)
                End If
                sLine = sLine & sText & " "
            End If
        Next
        Clipboard.SetText(sLine)
    End Sub

    Private Sub CopyRowToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CopyRowToolStripMenuItem.Click
        ' Shares the toolbar copy handler.
        CopyToolStripButton_Click(sender, e)
    End Sub

    Private Sub EditRecordBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditRecordBtn.Click
        editFrm.ShowDialog()
    End Sub

    Private Sub ReplaceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReplaceToolStripMenuItem.Click
        ReplaceDlg.ShowDialog()
    End Sub

    Private Sub RegisterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        RegisterFrm.ShowDialog()
    End Sub

    Private Sub AutoOpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AutoOpenToolStripMenuItem.Click
        ' Flips the saved Auto_Open setting on each click.
        My.Settings.Auto_Open = Not My.Settings.Auto_Open
    End Sub

    Private Sub TabControl1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TabControl1.MouseClick
        If e.Button = MouseButtons.Middle Then
            ' A middle click closes the selected tab, except the first tab, which cannot be closed
            ' this way.
            If TabControl1.SelectedIndex <> 0 Then TabControl1.TabPages.Remove(TabControl1.SelectedTab)
        Else
            ' A search tab is recognised by holding a "SearchList", which SearchListView is then
            ' pointed at.
            If TabControl1.TabPages(TabControl1.SelectedIndex).Controls.ContainsKey("SearchList") Then
                SearchListView = TabControl1.TabPages(TabControl1.SelectedIndex).Controls("SearchList")
                ' Shows the search list's count, minus one, in the same way as the main grid's
                ' count.
                RecordCountPanel.Text = CStr(SearchListView.Items.Count - 1) & " records."
            Else
                RecordCountPanel.Text = CStr(Grid1.Items.Count - 1) & " records."
            End If
        End If
    End Sub

    Private Sub CellEditToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CellEditToolStripMenuItem.Click
        ' CheckOnClick has already turned the check, which is the mode Grid1_MouseUp reads.
        If Not CellEditToolStripMenuItem.Checked Then
            ' Hiding the box drops any unsaved edit, because only Enter commits it. Full-row
            ' selection is turned back on after Grid1_MouseUp switched it off.
            CellEditBox.Visible = False
            Grid1.FullRowSelect = True
        End If
    End Sub

    Private Sub CellEditBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CellEditBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' The row's old values leave the totals before the cell changes and its new ones join after.
        UpdateTotals(Grid1, CellListItem, False)
        ' CellListItem and CellEditInt were stored by Grid1_MouseUp when the box was placed.
        CellListItem.SubItems(CellEditInt).Text = CellEditBox.Text
        ' The row is recalculated before its new values are added back into the totals.
        CalculateRow(CellListItem)
        UpdateTotals(Grid1, CellListItem, True)
        CellEditBox.Visible = False
        UpdatePanels(1)
    End Sub

    Private Sub Grid1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Grid1.MouseUp
        Dim hitInfo As ListViewHitTestInfo
        Dim subItemIndex As Integer

        If CellEditToolStripMenuItem.Checked Then
            hitInfo = Grid1.HitTest(e.Location)
            If hitInfo.Item Is Nothing Then Exit Sub
            subItemIndex = hitInfo.Item.SubItems.IndexOf(hitInfo.SubItem)
            ' An index of -1 means no cell was hit, and 0 is the first column. Neither can be
            ' edited.
            If subItemIndex <= 0 Then Exit Sub

            CellListItem = hitInfo.Item
            ' Full-row selection is switched off while a single cell is being edited.
            Grid1.FullRowSelect = False
            CellEditBox.Visible = True
            CellEditBox.AutoSize = False
            CellEditBox.Left = hitInfo.Item.SubItems(subItemIndex).Bounds.Left + 10
            ' Sub-item bounds are in grid coordinates. Adding the tool strip, menu strip and tab
            ' header heights moves the box into form coordinates, and the +8 and +10 are fixed
            ' nudges.
            CellEditBox.Top = hitInfo.Item.SubItems(subItemIndex).Bounds.Top + 8 + ToolStrip1.Height + MenuStrip1.Height + TabControl1.ItemSize.Height
            CellEditBox.Height = hitInfo.Item.SubItems(subItemIndex).Bounds.Height
            CellEditBox.Width = hitInfo.Item.SubItems(subItemIndex).Bounds.Width
            CellEditBox.Text = hitInfo.Item.SubItems(subItemIndex).Text

            ' A sub-item index equals its column index, so the column's Tag picks the colour and
            ' alignment. Any other tag keeps the previous settings.
            Select Case Grid1.Columns(subItemIndex).Tag
                Case "Text"
                    CellEditBox.ForeColor = Color.Black
                    CellEditBox.TextAlign = HorizontalAlignment.Left
                Case "Money"
                    CellEditBox.ForeColor = Color.Green
                    CellEditBox.TextAlign = HorizontalAlignment.Right
                Case "Number"
                    CellEditBox.ForeColor = Color.Blue
                    CellEditBox.TextAlign = HorizontalAlignment.Right
                Case "Picture"
                    CellEditBox.ForeColor = Color.Purple
                    CellEditBox.TextAlign = HorizontalAlignment.Left
            End Select

            ' Stored so CellEditBox_KeyDown knows which sub-item to write back.
            CellEditInt = subItemIndex
            CellEditBox.Focus()
            CellEditBox.BringToFront()
        End If
    End Sub

End Class
