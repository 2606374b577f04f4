''' <summary>
''' Builds a one-record entry form from the columns of MainFrm.Grid1 and uses it to browse, add,
''' update and delete the grid's rows. LoadBoxes adds a bold label and a box for each column not
''' tagged Index: a ComboBox for List columns, otherwise a TextBox. Each box's Tag and Name are set
''' to the column text, and every later step finds a box's column through that Tag. CurrentIndex,
''' taken from the grid's selection on Load, is the row that LoadData shows, that the navigation
''' buttons move and that update and delete act on, with rows whose text is Totals skipped.
''' MainFrm.EntryOptions gives each column's kind (LIST, UNIQUE, SERIAL, DATE, STATIC), which drives
''' the list items, checks and defaults.
''' </summary>
Public Class editFrm

    ' ###########################################################################################
    ' # PURPOSE: Provide a different way to add data
    ' ###########################################################################################

    Dim CurrentIndex As Integer
    ''' <summary>
    ''' Starts as the last box LoadBoxes creates and then follows focus into Money-column TextBoxes;
    ''' EditRecord passes it to FormatMoney so a value typed there is formatted before it is stored.
    ''' </summary>
    Dim sBox As Control

    ''' <summary>
    ''' Disposing on close releases the form together with the boxes LoadBoxes built for it.
    ''' </summary>
    Private Sub editFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub editFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no selection CurrentIndex keeps its default of 0, so the first row is shown.
        If MainFrm.Grid1.SelectedItems.Count > 0 Then
            CurrentIndex = MainFrm.Grid1.SelectedItems(0).Index
        End If
        LoadBoxes()
    End Sub
    Private Sub LoadBoxes()
        If MainFrm.Grid1.Columns.Count <= 1 Then
            ' With no column to edit the form closes, once its message loop runs: disposed during
            ' Load, it would leave ShowDialog a disposed form.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        ' Boxes are added in column order, and EditRecord appends new sub-items in this same panel
        ' order, so the boxes must follow the grid's column order.
        For Each col As ColumnHeader In MainFrm.Grid1.Columns
            If col.Tag = "Index" Then Continue For
            Dim lbl As New Label
            lbl.Font = New Font(lbl.Font, FontStyle.Bold)
            ' One line of its font high: Mono draws no text in a label lower than that.
            lbl.Size = New Size(300, lbl.PreferredHeight)
            lbl.Text = col.Text
            FlowLayoutPanel1.Controls.Add(lbl)
            If InStr(MainFrm.EntryOptions(col.Text), "|LIST|") <> 0 Then
                Dim cBox As New ComboBox
                If Not MainFrm.EntryOptions.ContainsKey(col.Text) Then Exit Sub
                ' Options read as name|KIND|values: "Colour|LIST|Red|Blue" splits into four parts,
                ' and the parts from index 2, Red and Blue, become the list items.
                Dim ListOptions As String() = Split(MainFrm.EntryOptions(col.Text), "|")
                For i = 2 To UBound(ListOptions)
                    cBox.Items.Add(ListOptions(i))
                Next
                cBox.Tag = lbl.Text
                cBox.Width = FlowLayoutPanel1.Width - 25
                cBox.Name = lbl.Text
                FlowLayoutPanel1.Controls.Add(cBox)
                sBox = cBox
            Else
                Dim TxtBox As New TextBox
                AddHandler TxtBox.GotFocus, AddressOf TextBox_GotFocus
                AddHandler TxtBox.LostFocus, AddressOf TextBox_LostFocus
                AddHandler TxtBox.TextChanged, AddressOf TextBox_TextChange
                ' Click goes to the GotFocus handler too, so clicking into a Money box also makes
                ' it sBox.
                AddHandler TxtBox.Click, AddressOf TextBox_GotFocus
                AddHandler TxtBox.KeyDown, AddressOf TextBox_KeyDown
                TxtBox.Tag = lbl.Text
                TxtBox.Width = FlowLayoutPanel1.Width - 25
                TxtBox.Name = lbl.Text
                FlowLayoutPanel1.Controls.Add(TxtBox)
                sBox = TxtBox
            End If
        Next
        LoadData(CurrentIndex)
    End Sub

    Private Sub LoadData(ByVal MyIndex As Integer)
        ' Nothing is shown unless the grid has more than one item and MyIndex lies inside it; for
        ' the Totals row or a checked row the boxes keep their earlier text.
        If MainFrm.Grid1.Items.Count > 1 And MyIndex >= 0 And MyIndex <= MainFrm.Grid1.Items.Count - 1 Then
            If MainFrm.Grid1.Items(MyIndex).Text = "Totals" Or MainFrm.Grid1.Items(MyIndex).Checked = True Then Exit Sub
            For Each ctrl As Control In FlowLayoutPanel1.Controls
                ' Type names are matched by text, as EditRecord reads them: TextBoxes and the
                ' ComboBoxes of List columns are filled. Labels are left as they are.
                If ctrl.GetType.ToString.Contains("Text") Or ctrl.GetType.ToString.Contains("ComboBox") Then
                    ' Each box finds its sub-item through the column named by its Tag, not through
                    ' its place in the panel.
                    ctrl.Text = MainFrm.Grid1.Items(MyIndex).SubItems.Item(MainFrm.Grid1.Columns.Item(ctrl.Tag).Index).Text
                End If
            Next
        End If
    End Sub

    Private Sub AddRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click 'Add Button
        ' A value already in a UNIQUE column is checked before the row is added; No leaves the
        ' record unadded, with that box emptied.
        For Each ctrl As Control In FlowLayoutPanel1.Controls
            ' Only TextBoxes are checked here, so a List column's ComboBox is never tested for
            ' uniqueness.
            If ctrl.GetType.ToString.Contains("Text") AndAlso InStr(MainFrm.EntryOptions(ctrl.Tag), "|UNIQUE") <> 0 AndAlso MainFrm.DuplicateCheck(ctrl.Text, ctrl.Tag) Then
                If MsgBox("This column is for for unique values only. Ignore?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then ctrl.Text = "" : Exit Sub
            End If
        Next
        EditRecord(True, e)
        ' The boxes emptied by the add are refilled with each column's default for the next entry.
        NewRecord_Click(sender, e)
    End Sub

    Private Sub EditRecord(ByVal bAdd As Boolean, ByVal e As System.EventArgs)
        ' The money box is formatted first, so its formatted text is what gets stored.
        TextBox_LostFocus(sBox, e)
        Dim ListItem As New ListViewItem
        If bAdd Then
            ' The key is raised before use: with sIndexKey at 7 the new row's first cell is 8.
            MainFrm.sIndexKey += 1
            ListItem.Text = MainFrm.sIndexKey
            MainFrm.Grid1.Items.Add(ListItem)
        Else
            ListItem = MainFrm.Grid1.Items(CurrentIndex)
            If ListItem.Text = "Totals" Then Exit Sub
            ' UpdateTotals is called with False before the row's values change and with True after
            ' them, so the totals see the row both as it was and as it becomes.
            MainFrm.UpdateTotals(MainFrm.Grid1, ListItem, False)
        End If
        ' Cleared before CalculateRow, so the message below speaks only of this row.
        MainFrm.bCalcErrors = False
        For Each ctrl As Control In FlowLayoutPanel1.Controls
            If ctrl.GetType.ToString.Contains("Text") Or ctrl.GetType.ToString.Contains("ComboBox") Then
                If ctrl.Tag <> "Index" Then
                    Dim bNumeric As Boolean = (MainFrm.Grid1.Columns.Item(CStr(ctrl.Tag)).Tag = "Number" Or MainFrm.Grid1.Columns.Item(CStr(ctrl.Tag)).Tag = "Money")
                    If bNumeric Then
                        ' An empty Number or Money box is stored as 0.
                        If ctrl.Text = vbNullString Then ctrl.Text = 0
                    End If
                    If bAdd Then
                        ListItem.SubItems.Add(Trim(ctrl.Text))
                        If MainFrm.EntryOptions.ContainsKey(ctrl.Tag) Then
                            ' A SERIAL column's option is rewritten with the value just stored:
                            ' entering 41 in a column named Id leaves "Id|SERIAL|41", from which
                            ' NewRecord_Click offers 42.
                            If InStr(MainFrm.EntryOptions(ctrl.Tag), "|SERIAL|") Then
                                MainFrm.EntryOptions.Remove(ctrl.Tag)
                                MainFrm.EntryOptions.Add(ctrl.Tag, ctrl.Tag & "|SERIAL|" & ctrl.Text)
                            End If
                        End If
                        ctrl.Text = ""
                    Else
                        ListItem.SubItems.Item(MainFrm.Grid1.Columns.Item(ctrl.Tag).Index).Text = Trim(ctrl.Text)
                    End If
                End If
            End If
        Next
        ' Adds and updates alike are recalculated, put back into the totals, moved, counted in the
        ' panels and highlighted, in this order.
        MainFrm.CalculateRow(ListItem)
        If MainFrm.bCalcErrors Then MsgBox("Row did not calculate. It has been highlighted.", MsgBoxStyle.Exclamation)
        MainFrm.UpdateTotals(MainFrm.Grid1, ListItem, True)
        MainFrm.MoveTotals(MainFrm.Grid1)
        MainFrm.UpdatePanels(1)
        MainFrm.HighlightRowValues(ListItem)
    End Sub

    Private Sub UpdateBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateBtn.Click 'Update Button
        EditRecord(False, e)
        TextBox_LostFocus(sBox, e)
    End Sub

    Private Sub deleteRowBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles deleteRowBtn.Click
        ' The Totals row, where the index is left after the last record is deleted, stays.
        If MainFrm.Grid1.Items(CurrentIndex).Text = "Totals" Then Exit Sub
        ' The row is taken out of the totals while it still exists, then removed; CurrentIndex is
        ' unchanged, so it now points at the row that followed.
        MainFrm.UpdateTotals(MainFrm.Grid1, MainFrm.Grid1.Items(CurrentIndex), False)
        MainFrm.Grid1.Items(CurrentIndex).Remove()
        MainFrm.UpdatePanels(1)
    End Sub

    Private Sub homeBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles homeBtn.Click
        CurrentIndex = 0
        LoadData(CurrentIndex)
    End Sub

    Private Sub backBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backBtn.Click
        ' Back stops at the first record.
        If CurrentIndex > 0 Then CurrentIndex -= 1
        LoadData(CurrentIndex)
    End Sub

    Private Sub nextBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextBtn.Click
        ' Next stops at the last record, before the Totals row, as Last does.
        If CurrentIndex < MainFrm.Grid1.Items.Count - 2 Then CurrentIndex += 1
        LoadData(CurrentIndex)
    End Sub

    Private Sub lastBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lastBtn.Click
        If MainFrm.Grid1.Items.Count > 1 Then
            ' Count - 2 is the row above the Totals row: with 5 items, index 3.
            CurrentIndex = MainFrm.Grid1.Items.Count - 2
            LoadData(CurrentIndex)
        End If
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        MainFrm.SaveFile(MainFrm.Grid1)
    End Sub

#Region "Textbox events"
    Private Sub TextBox_TextChange(ByVal sender As TextBox, ByVal e As EventArgs)
        ' Date columns are reformatted on every change of text, not only when the box is left.
        If MainFrm.Grid1.Columns.Item(sender.Tag).Tag = "Date" Then MainFrm.DateFormatter(sender)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Control, ByVal e As EventArgs)
        ' Runs for every TextBox, whatever its column, when it loses focus.
        MainFrm.FormatMoney(sender)
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As TextBox, ByVal e As EventArgs)
        If MainFrm.Grid1.Columns.Item(sender.Tag).Tag = "Money" Then sBox = sender
    End Sub
    Private Sub TextBox_KeyDown(ByVal sender As TextBox, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Up and Down step between the selectable boxes, wrapping round at the first and last.
        If e.KeyValue = Keys.Down Then
            FlowLayoutPanel1.SelectNextControl(sender, True, True, True, True)
        End If
        If e.KeyValue = Keys.Up Then
            FlowLayoutPanel1.SelectNextControl(sender, False, True, True, True)
        End If
        ' With 4 columns, Enter in the box of column index 3 adds the record, and in any earlier
        ' box it moves on.
        If e.KeyValue = Keys.Enter And MainFrm.Grid1.Columns.Item(CStr(sender.Tag)).Index < MainFrm.Grid1.Columns.Count - 1 Then ' proceed to next box
            FlowLayoutPanel1.SelectNextControl(sender, True, True, True, True)
        End If
        If e.KeyValue = Keys.Enter And MainFrm.Grid1.Columns.Item(CStr(sender.Tag)).Index = MainFrm.Grid1.Columns.Count - 1 Then ' last box hit enter so record new entry
            AddRecord_Click(sender, e)
            NewRecord_Click(sender, e)
        End If
    End Sub
#End Region

    Private Sub NewRecord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewRecord.Click
        For Each ctrl As Control In FlowLayoutPanel1.Controls
            ' Only TextBoxes get defaults; ComboBoxes keep their choice.
            If ctrl.GetType.ToString.Contains("Text") Then
                If Not MainFrm.EntryOptions.ContainsKey(ctrl.Tag) Then
                    ctrl.Text = ""
                    Continue For
                End If
                Dim EntryOptions As String() = Split(MainFrm.EntryOptions(ctrl.Tag), "|")
                ' Part 1 of the option is the column's kind and part 2 its stored value.
                Dim SubFormat As String = EntryOptions(1)
                If SubFormat = "DATE" Then
                    ctrl.Text = Date.Today
                ElseIf SubFormat = "UNIQUE" Then
                    ' The check is made against the value still in the box; after Add the box is
                    ' empty, as Add has checked its value.
                    If MainFrm.DuplicateCheck(ctrl.Text, ctrl.Tag) Then
                        If MsgBox("This column is for for unique values only. Ignore?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then ctrl.Text = ""
                    End If
                ElseIf SubFormat = "SERIAL" Then
                    ' The stored last value plus one: "41" gives 42.
                    ctrl.Text = Val(EntryOptions(2) + 1)
                ElseIf SubFormat = "STATIC" Then
                    ctrl.Text = EntryOptions(2)
                End If
            End If
        Next
        ' Control 1 is the first box, after the first label, and takes the cursor for the next
        ' entry.
        If FlowLayoutPanel1.Controls.Count >= 2 Then FlowLayoutPanel1.Controls.Item(1).Focus()
    End Sub
End Class
