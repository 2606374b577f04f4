Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the quick search over the column named in ColumnsCmb. With bHighlight set, it colours
    ''' each matching cell in Grid1. Otherwise it copies each matching row into SearchListView,
    ''' which SetupSearchGrid prepares first. The column's Tag chooses how cells are compared: Date,
    ''' Number/Money or plain text. Only active rows are searched, meaning unchecked rows other than
    ''' Totals.
    ''' </summary>
    Private Sub QuickSearchResults(bHighlight As Boolean, bAddFavorite As Boolean)

        Dim MyItem As ListViewItem

        'Prepare
        If bAddFavorite Then
            ' The favourite is stored as the menu text, for example "Between | Price | 10 | 20".
            ' The second value is added only for Between (index 4). It is saved before any check,
            ' so even a search that finds nothing is kept.
            If SearchTypeCombo.SelectedIndex = 4 Then
                FavoriteSearchesToolStripMenuItem.DropDownItems.Add(SearchTypeCombo.Text & " | " & ColumnsCmb.Text & " | " & SearchBox.Text & " | " & SearchBox2.Text)
            Else
                FavoriteSearchesToolStripMenuItem.DropDownItems.Add(SearchTypeCombo.Text & " | " & ColumnsCmb.Text & " | " & SearchBox.Text)
            End If
        End If
        ' Earlier highlights are cleared before any early exit, so a rejected search still leaves
        ' the grid unmarked.
        ClearHighlighted()
        ' ColumnsCmb.Text must equal a column key of Grid1, or nothing more is done.
        If Not Grid1.Columns.ContainsKey(ColumnsCmb.Text) Then Exit Sub
        ' The search list is prepared before the empty-box check, so a new-tab search with an
        ' empty box still sets up the list, with no rows added.
        If Not bHighlight Then SetupSearchGrid()
        If Trim(SearchBox.Text) = "" Then Exit Sub
        Dim Field, Mark1, Mark2 As String
        ' Both bounds are trimmed and upper-cased, like the cells they are compared with, so text
        ' matching ignores case.
        Mark1 = Trim(SearchBox.Text.ToUpper)
        Mark2 = Trim(SearchBox2.Text.ToUpper)
        Dim bIsDate, bIsNumber As Boolean
        ' A Date column needs a parseable date and a Number or Money column needs a numeric value,
        ' or the search stops. Text and Picture columns accept anything.
        Select Case Grid1.Columns(ColumnsCmb.Text).Tag
            Case "Date" : bIsDate = True
                If Not IsDate(Mark1) Then Exit Sub
            Case "Number", "Money" : bIsNumber = True
                If Not IsNumeric(Mark1) Then Exit Sub
        End Select
        ' For Between, the upper bound is checked the same way. The "Highest Value" placeholder
        ' put in by SearchTypeCombo fails this check until it is replaced.
        If SearchTypeCombo.SelectedIndex = 4 Then
            Select Case Grid1.Columns(ColumnsCmb.Text).Tag
                Case "Date" : If Not IsDate(Mark2) Then Exit Sub
                Case "Number", "Money" : If Not IsNumeric(Mark2) Then Exit Sub
            End Select
        End If

        ' A cell that is not a date or number is no match: each conversion is guarded, because an
        ' error in an If's condition resumes inside its Then.
        On Error Resume Next 'ERROR_CORRECT_DATE
        Select Case SearchTypeCombo.SelectedIndex
            Case 0   'Contains
                For Each MyItem In Grid1.Items

                    ' The Totals row and checked rows, which the grid treats as inactive, are
                    ' never matched.
                    If MyItem.Text <> "Totals" And Not MyItem.Checked Then
                        Field = MyItem.SubItems(Grid1.Columns(ColumnsCmb.Text).Index).Text.ToUpper
                        ' InStr returns the 1-based position, or 0 when absent, so any position
                        ' above 0 counts as a match.
                        If InStr(Field, SearchBox.Text.ToUpper) Then ShowResult(bHighlight, MyItem) 'MATCHED
                    End If

                Next

            Case 1   'Equal To
                For Each MyItem In Grid1.Items

                    If MyItem.Text <> "Totals" And Not MyItem.Checked Then
                        Field = MyItem.SubItems(Grid1.Columns(ColumnsCmb.Text).Index).Text.ToUpper
                        If bIsDate Then
                            If IsDate(Field) AndAlso CDate(Field) = CDate(SearchBox.Text.ToUpper) Then ShowResult(bHighlight, MyItem) 'MATCHED
                        End If
                        If bIsNumber Then
                            If IsNumeric(Field) AndAlso CDbl(Field) = CDbl(Mark1) Then ShowResult(bHighlight, MyItem) 'MATCHED
                        End If

                        If Not bIsDate And Not bIsNumber Then If Field = SearchBox.Text.ToUpper Then ShowResult(bHighlight, MyItem) 'MATCHED
                    End If

                Next

            Case 2   'Less Than
                For Each MyItem In Grid1.Items

                    If MyItem.Text <> "Totals" And Not MyItem.Checked Then
                        Field = MyItem.SubItems(Grid1.Columns(ColumnsCmb.Text).Index).Text.ToUpper
                        Select Case Grid1.Columns(ColumnsCmb.Text).Tag
                            ' The test is "not greater than", so a date equal to the bound also
                            ' matches. Cells that are not dates are skipped.
                            Case "Date" : If IsDate(Field) AndAlso Not CDate(Field) > CDate(Mark1) Then ShowResult(bHighlight, MyItem) 'MATCHED
                            Case "Number", "Money" : If IsNumeric(Field) AndAlso CDbl(Field) <= CDbl(Mark1) Then ShowResult(bHighlight, MyItem) 'MATCHED
                            ' Text is compared as strings, so "B" matches for the bound "C", and
                            ' so does "C" itself.
                            Case Else : If Not Field > Mark1 Then ShowResult(bHighlight, MyItem) 'MATCHED
                        End Select
                    End If

                Next

            Case 3   'Greater Than
                For Each MyItem In Grid1.Items

                    If MyItem.Text <> "Totals" And Not MyItem.Checked Then
                        Field = MyItem.SubItems(Grid1.Columns(ColumnsCmb.Text).Index).Text.ToUpper
                        Select Case Grid1.Columns(ColumnsCmb.Text).Tag
                            ' The test is "not earlier than", so the bound itself is included.
                            Case "Date" : If IsDate(Field) AndAlso Not CDate(Field) < CDate(Mark1) Then ShowResult(bHighlight, MyItem) 'MATCHED
                            Case "Number", "Money" : If IsNumeric(Field) AndAlso CDbl(Field) >= CDbl(Mark1) Then ShowResult(bHighlight, MyItem) 'MATCHED
                            Case Else : If Not Field < Mark1 Then ShowResult(bHighlight, MyItem) 'MATCHED
                        End Select
                    End If

                Next

            Case 4   'Between
                For Each MyItem In Grid1.Items

                    If MyItem.Text <> "Totals" And Not MyItem.Checked Then
                        Field = MyItem.SubItems(Grid1.Columns(ColumnsCmb.Text).Index).Text.ToUpper
                        Select Case Grid1.Columns(ColumnsCmb.Text).Tag
                            Case "Date" : If Not IsDate(Field) Then Continue For 'NOT IN ANY RANGE
                                ' Both ends are inclusive: a bound of 1/1 to 1/31 includes both
                                ' days.
                                If CDate(Field) >= CDate(Mark1) And CDate(Field) <= CDate(SearchBox2.Text) Then ShowResult(bHighlight, MyItem) 'MATCHED
                            Case "Number", "Money" : If IsNumeric(Field) AndAlso (CDbl(Field) >= CDbl(Mark1) And CDbl(Field) <= CDbl(SearchBox2.Text)) Then ShowResult(bHighlight, MyItem) 'MATCHED
                            ' Text ranges compare as strings: with bounds "A" and "C", the cell
                            ' "BOX" matches, but "CAT" does not, because it sorts after "C".
                            Case Else : If Field >= Mark1 And Field <= Mark2 Then ShowResult(bHighlight, MyItem) 'MATCHED
                        End Select
                    End If

                Next

        End Select

        ' Once all matches have been added, the Totals row of the search list is moved by
        ' MoveTotals.
        If Not bHighlight Then MoveTotals(SearchListView)

    End Sub
    ''' <summary>
    ''' Applies one match: a blue cell in Grid1 for highlighting, or a new row in SearchListView.
    ''' </summary>
    Private Sub ShowResult(bHighlight As Boolean, MyItem As ListViewItem)
        If bHighlight Then
            ' Sub-item colours are shown only while UseItemStyleForSubItems is False.
            MyItem.UseItemStyleForSubItems = False
            MyItem.SubItems(Grid1.Columns(ColumnsCmb.Text).Index).BackColor = Color.CornflowerBlue
        Else
            ' Mono's ListViewItem.Clone leaves the copy's sub-items owned by the original item, so
            ' they are drawn at its row of the main grid; the copy is built from the texts instead.
            Dim MyCopy As New ListViewItem(MyItem.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
            ' The copy is unchecked, so HighlightRowValues gives it the type colours of its
            ' columns.
            HighlightRowValues(MyCopy)
            SearchListView.Items.Add(MyCopy)
            UpdateTotals(SearchListView, MyItem.Clone, True)
        End If
    End Sub
    Private Sub HighlightToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HighlightToolStripMenuItem.Click
        QuickSearchResults(True, True)
    End Sub
    Private Sub NewTabToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewTabToolStripMenuItem.Click
        QuickSearchResults(False, True)
    End Sub
    Private Sub ShowColumnIconsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowColumnIconsToolStripMenuItem.Click
        ' The setting is flipped first. Turning icons off clears each header's image, and turning
        ' them on rebuilds them through Update_Header_Props.
        My.Settings.Show_Column_Icons = Not My.Settings.Show_Column_Icons
        If Not My.Settings.Show_Column_Icons Then
            For Each m As ColumnHeader In Grid1.Columns
                m.ImageKey = Nothing
            Next
        Else
            Update_Header_Props()
        End If
    End Sub
    Private Sub LockDatabaseStructureToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LockDatabaseStructureToolStripMenuItem.Click
        Dim sInput As String

        ' An empty LockPass means the structure is unlocked. Once locked, LockPass holds the
        ' password in its Encrypt-mixed form.
        If LockPass = "" Then 'LOCK DATABASE STRUCTURE
            LockPass = InputBox("Enter password to lock database design.", "Lock Database")
            ' A blank entry stops here before Encrypt runs.
            If Trim(LockPass) = "" Then Exit Sub
            Encrypt()
            MsgBox("Database Locked.", MsgBoxStyle.Information, My.Application.Info.Title)
        Else 'UNLOCK DATABASE STRUCTURE
            sInput = InputBox("Enter password to unlock database structure.", "Unlock Database Structure")
            ' Encrypt is its own inverse, so this call restores the plain password for the
            ' comparison. A wrong entry runs it again, which puts the stored form back.
            Encrypt() 'Decrypt Code
            If sInput = LockPass Then LockPass = "" Else MsgBox("Incorrect Password.", MsgBoxStyle.Information, "Error") : Encrypt()
        End If
        ' This exact status text is what FormClosing checks before offering to save.
        DocumentPanel.Text = "Document Modified"
    End Sub
    ''' <summary>
    ''' XORs each character of LockPass in place with the key character at the same position,
    ''' repeating the key. Running it twice gives back the original, and an empty LockPass is left
    ''' unchanged.
    ''' </summary>
    Public Sub Encrypt()
        Const KeyText = "vdclockfile"
        Dim tcode, KeyLen, tCodeLen As Integer
        KeyLen = Len(KeyText) : tCodeLen = Len(LockPass) 'Get Length Of Key And VDC
        For n = 1 To tCodeLen
            ' In VB, True is -1, so when n Mod KeyLen is 0, KeyLen is added. With KeyLen 11, n =
            ' 11 gives 0 + 11 = 11 and n = 12 gives 1, so key positions run 1..11 and never 0.
            tcode = Asc(Mid(KeyText, n Mod KeyLen - (KeyLen * (n Mod KeyLen = 0)), 1)) 'Get Text Letters
            Mid(LockPass, n, 1) = Chr(Asc(Mid(LockPass, n, 1)) Xor tcode) 'Mix Texts
        Next
    End Sub

    Private Sub Grid1_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles Grid1.ItemCheck
        ' The Totals row can never be ticked. It is forced back to unticked both here and after
        ' the event.
        If Grid1.Items(e.Index).Text = "Totals" Then
            e.NewValue = CheckState.Unchecked
            ' Mono ignores NewValue and ticks the row all the same, so it is unticked again after.
            Dim MyTotals As ListViewItem = Grid1.Items(e.Index)
            BeginInvoke(Sub() MyTotals.Checked = False)
            Exit Sub
        End If
        ' ItemCheck fires before Checked changes, so Checked here is still the old state. An item
        ' being ticked gets its own sub-item styles turned off, and its row colour then applies to
        ' the whole row.
        Grid1.Items(e.Index).UseItemStyleForSubItems = Not Grid1.Items(e.Index).Checked
        ' Totals are left alone while a file is loading. Afterwards, UpdateTotals receives the row
        ' and its state before the change.
        If Not bLoadingFile Then
            UpdateTotals(Grid1, Grid1.Items(e.Index), Grid1.Items(e.Index).Checked)
        End If

        ' A row that was ticked becomes active again (white, no icon). A row being ticked turns
        ' gray with the "inactive" image.
        If Grid1.Items(e.Index).Checked Then
            Grid1.Items(e.Index).BackColor = Color.White
            Grid1.Items(e.Index).ImageKey = Nothing
        Else
            Grid1.Items(e.Index).BackColor = Color.DarkGray
            Grid1.Items(e.Index).ImageKey = "inactive"
        End If

    End Sub
    ''' <summary>
    ''' Colours each cell of an active row by its column's type. Checked rows and Totals are left as
    ''' they are.
    ''' </summary>
    Public Sub HighlightRowValues(MyItem As ListViewItem)
        If Not MyItem.Checked And MyItem.Text <> "Totals" Then
            MyItem.UseItemStyleForSubItems = False
            For Each MyColumn As ColumnHeader In Grid1.Columns
                Select Case MyColumn.Tag
                    Case "Date" : MyItem.SubItems(MyColumn.Index).ForeColor = Color.Chocolate
                    Case "Text" : MyItem.SubItems(MyColumn.Index).ForeColor = Color.Black
                    Case "Money" : MyItem.SubItems(MyColumn.Index).ForeColor = Color.Green
                    Case "Number" : MyItem.SubItems(MyColumn.Index).ForeColor = Color.Blue
                    Case "Picture" : MyItem.SubItems(MyColumn.Index).ForeColor = Color.Purple
                End Select
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reports whether any row other than Totals has the same trimmed, case-insensitive text in
    ''' column sColumn. It returns False for an unknown column, a blank value or no match.
    ''' </summary>
    Public Function DuplicateCheck(searchBuffer As String, sColumn As String) As Boolean
        Dim MyItem As ListViewItem
        Dim MySubItem As ListViewItem.ListViewSubItem
        If Not Grid1.Columns.ContainsKey(sColumn) Then Exit Function
        searchBuffer = Trim(searchBuffer.ToUpper)
        If searchBuffer = "" Then Exit Function
        For Each MyItem In Grid1.Items
            If MyItem.Text <> "Totals" Then
                MySubItem = MyItem.SubItems(Grid1.Columns(sColumn).Index)
                If Trim(MySubItem.Text.ToUpper) = searchBuffer Then Return True : Exit Function
            End If
        Next
    End Function
    Private Sub DatabasePropertiesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DatabasePropertiesToolStripMenuItem.Click
        PropertiesFrm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Resets cell backgrounds to white on unchecked rows only, which undoes the CornflowerBlue
    ''' search highlights.
    ''' </summary>
    Private Sub ClearHighlighted()
        For Each MyItem As ListViewItem In Grid1.Items
            If Not MyItem.Checked Then
                For Each MySubItem As ListViewItem.ListViewSubItem In MyItem.SubItems
                    MySubItem.BackColor = Color.White
                Next
            End If
        Next
    End Sub
    Private Sub ClearHighlightedValuesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        ClearHighlighted()
    End Sub
    Private Sub SpreadToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SpreadToolStripMenuItem.Click
        PrintOptions.ShowDialog()
    End Sub
    Private Sub NewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewToolStripMenuItem.Click
        NewFile()
    End Sub
    Private Sub EditActiveStatusToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditActiveStatusToolStripMenuItem.Click
        ' Switches the grid between normal editing and ticking rows active or inactive, and shows
        ' the mode in the status bar.
        Grid1.CheckBoxes = Not Grid1.CheckBoxes
        If Grid1.CheckBoxes Then SelectedPanel.Text = "Edit Mode: Active Status"
        If Not Grid1.CheckBoxes Then SelectedPanel.Text = "Edit Mode: Normal"
    End Sub
    Private Sub Grid1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Grid1.DoubleClick
        ' The edit form does not open while the active-status menu item is checked.
        If Not EditActiveStatusToolStripMenuItem.Checked Then editFrm.ShowDialog()
    End Sub
    Private Sub SearchTypeCombo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles SearchTypeCombo.SelectedIndexChanged
        ' Between needs a second bound, so the second box is shown with placeholder texts in both
        ' boxes.
        If SearchTypeCombo.SelectedIndex = 4 Then
            SearchBox.Text = "Lowest Value" : SearchBox2.Text = "Highest Value"
            SearchBox2.Visible = True
        Else
            SearchBox2.Visible = False
        End If
    End Sub
    Private Sub Grid1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Grid1.MouseClick
        ProcessingPanel.Text = Grid1.SelectedItems.Count & " Selected Records."
    End Sub
    Private Sub DeleteAllInactiveItemsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteAllInactiveItemsToolStripMenuItem.Click
        ' Checked rows are the inactive ones, and each is removed except Totals. DoEvents lets the
        ' window repaint between removals.
        For Each m As ListViewItem In Grid1.CheckedItems
            If m.Text <> "Totals" Then Grid1.Items.Remove(m) : Application.DoEvents()
        Next
        UpdatePanels(1)
    End Sub
    ''' <summary>
    ''' Adds a slash after the second and fifth characters, so typing 12 gives "12/" and 12/31 gives
    ''' "12/31/". Setting Text fires TextChanged again, but the new length of 3 or 6 ends the loop.
    ''' </summary>
    Public Sub DateFormatter(MyTextBox)
        If Len(MyTextBox.Text) = 2 Or Len(MyTextBox.Text) = 5 Then
            MyTextBox.Text = MyTextBox.Text & "/"
            MyTextBox.SelectionStart = Len(MyTextBox.Text)
        End If
    End Sub
    ''' <summary>
    ''' The text box's Name must match a Money column key. A numeric entry is then rewritten as
    ''' currency with 2 decimals in the current culture, for example 1234.5 becomes "$1,234.50"
    ''' under US settings.
    ''' </summary>
    Public Sub FormatMoney(MyTextBox)
        If Not Grid1.Columns.ContainsKey(MyTextBox.Name) Then Exit Sub
        If Grid1.Columns(MyTextBox.Name).Tag = "Money" And IsNumeric(MyTextBox.Text) Then
            MyTextBox.Text = FormatCurrency(MyTextBox.Text, 2)
        End If
    End Sub
    ''' <summary>
    ''' Slashes are inserted automatically only while the chosen column holds dates.
    ''' </summary>
    Private Sub SearchBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles SearchBox.TextChanged
        If Not Grid1.Columns.ContainsKey(ColumnsCmb.Text) Then Exit Sub
        If Grid1.Columns(ColumnsCmb.Text).Tag = "Date" Then DateFormatter(SearchBox)
    End Sub
    Private Sub SearchBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles SearchBox2.TextChanged
        If Not Grid1.Columns.ContainsKey(ColumnsCmb.Text) Then Exit Sub
        If Grid1.Columns(ColumnsCmb.Text).Tag = "Date" Then DateFormatter(SearchBox2)
    End Sub

End Class
