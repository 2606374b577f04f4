''' <summary>
''' A dialog that edits the column set of MainFrm.Grid1, listing every column after the first with
''' its type and a totals checkbox. Add, delete, rename and retype act on MainFrm at once, keeping
''' each row's subitems, LayoutElements, ColumnFormulas and TotaledColumns in step with the headers.
''' Most of these actions end by calling Update_Column_List to rebuild the list from the grid. The
''' checkboxes only reach TotaledColumns through the OK button or Button1. Any close calls
''' MainFrm.UpdatePanels(0), and a locked structure (non-empty LockPass) closes as soon as it opens.
''' </summary>
Public Class PropertiesFrm
    ''' <summary>
    ''' Set just before EntryOptionsFrm is shown, so while that modal dialog runs it holds the name
    ''' of the selected column.
    ''' </summary>
    Public EntryColumn As String
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim litem As ListViewItem

        ' The set is rebuilt from scratch, so a column that is unchecked drops out. Each entry
        ' uses the column name as both key and value.
        MainFrm.TotaledColumns.Clear()
        For Each litem In Me.ColumnList.Items
            If litem.Checked = True Then
                MainFrm.TotaledColumns.Add(litem.Text, litem.Text)
            End If
        Next

        ' Cancel only closes the form, but column edits made by the other buttons have already
        ' been applied to MainFrm, so only the totals choice differs between OK and Cancel.
        Me.Dispose()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub PropertiesFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close path, including the immediate close of a locked structure.
        MainFrm.UpdatePanels(0)
        Me.Dispose()
    End Sub

    Private Sub PropertiesFrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A locked structure closes the dialog as soon as its message loop runs; closing during
        ' Load itself would dispose the form before ShowDialog has shown it.
        If MainFrm.LockPass <> "" Then
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End If
        ' This still runs on a locked structure, because the queued Close has not happened yet.
        Update_Column_List()
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.ColumnList.SelectedIndices.Count = 0 Then
            Exit Sub
        End If

        If MsgBox("Is This A Number Column?", MsgBoxStyle.YesNo, "Column Type Question") = MsgBoxResult.Yes Then
            If MsgBox("Is This A Money Column?", MsgBoxStyle.YesNo, "Column Type Question Follow Up") = MsgBoxResult.Yes Then
                MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Money"
            Else
                MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Number"
            End If
        Else
            If MsgBox("Ok.  Will It Hold Pictures?", MsgBoxStyle.YesNo, "Column Type Question Follow Up") = MsgBoxResult.Yes Then
                MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Picture"
            Else
                If MsgBox("Ok.  A Text Column.  Will It Hold Date Values?", MsgBoxStyle.YesNo, "Column Type Question Follow Up") = MsgBoxResult.Yes Then
                    MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Date"
                Else
                    MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Text"
                End If

            End If
        End If

        MainFrm.Update_Header_Props()

        MsgBox("Type changed to " & MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag)

    End Sub

    Private Sub Delete_Column(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteBtn.Click
        Dim itm As ListViewItem
        Dim column As String
        Dim index As Integer

        If Me.ColumnList.SelectedIndices.Count = 0 Then
            Exit Sub
        End If

        If MsgBox("Are You Sure?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, "Delete Column Confirmation") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The index must be read before RemoveByKey, because removing the header shifts the later
        ' columns down. Row subitems sit at the same positions as the columns, so removing the
        ' subitem at that index keeps each row aligned.
        index = MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index
        MainFrm.Grid1.Columns.RemoveByKey(ColumnList.SelectedItems(0).Text)
        For Each itm In MainFrm.Grid1.Items
            itm.SubItems.RemoveAt(index)
        Next

        ' The selected list item keeps its old text until Update_Column_List runs, so the deleted
        ' name can still be read from it here.
        MainFrm.LayoutElements.Remove(ColumnList.SelectedItems(0).Text)

        If MainFrm.ColumnFormulas.ContainsKey(ColumnList.SelectedItems(0).Text) Then
            MainFrm.ColumnFormulas.Remove(ColumnList.SelectedItems(0).Text)
        End If

        'Now remove any formulas that use this column
REMOVED:
        ' A formula counts as using the column only where the name is padded by single spaces. For
        ' example, deleting Qty removes " Price * Qty " but not "Price*Qty". After each removal
        ' the For Each restarts from the top rather than continue over a collection that has just
        ' changed.
        For Each column In MainFrm.ColumnFormulas.Keys
            If InStr(MainFrm.ColumnFormulas.Item(column), " " & ColumnList.SelectedItems(0).Text & " ") Then
                MainFrm.ColumnFormulas.Remove(column)
                GoTo REMOVED
            End If
        Next

        Update_Column_List()
    End Sub

    Private Sub Add_Column(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddBtn.Click
        Dim itm As ListViewItem
        Dim colname As String

        colname = InputBox("Enter Column Name")

        ' InputBox returns an empty string when cancelled, and in VB an empty string compares
        ' equal to Nothing, so both a cancel and a blank entry end here.
        If colname = Nothing Then
            Exit Sub
        End If
        ' Formulas find column names by their surrounding spaces, so a name such as "Unit Price"
        ' becomes "Unit_Price" to stay matchable.
        colname = Replace(colname, " ", "_")

        ' Columns are added with the name as their key, so ContainsKey is the duplicate check.
        If MainFrm.Grid1.Columns.ContainsKey(colname) Then
            MsgBox("This column name already exists.", MsgBoxStyle.Information)
            Exit Sub
        End If

        MainFrm.Grid1.Columns.Add(colname, colname)

        If MsgBox("Is This A Number Column?", MsgBoxStyle.YesNo, "Column Type Question") = MsgBoxResult.Yes Then
            If MsgBox("Is This A Money Column?", MsgBoxStyle.YesNo, "Column Type Question Follow Up") = MsgBoxResult.Yes Then
                MainFrm.Grid1.Columns.Item(colname).Tag = "Money"
            Else
                MainFrm.Grid1.Columns.Item(colname).Tag = "Number"
            End If
        Else
            If MsgBox("Ok.  Will It Hold Pictures?", MsgBoxStyle.YesNo, "Column Type Question Follow Up") = MsgBoxResult.Yes Then
                MainFrm.Grid1.Columns.Item(colname).Tag = "Picture"
            Else
                If MsgBox("Ok.  A Text Column.  Will It Hold Date Values?", MsgBoxStyle.YesNo, "Column Type Question Follow Up") = MsgBoxResult.Yes Then
                    MainFrm.Grid1.Columns.Item(colname).Tag = "Date"
                Else
                    MainFrm.Grid1.Columns.Item(colname).Tag = "Text"
                End If

            End If
        End If

        MainFrm.Update_Header_Props()

        Me.Cursor = Cursors.WaitCursor
        ' The new column is appended last, so appending one subitem to every row keeps the cell
        ' count equal to the column count. Money cells start at "$0.00", Number cells at "0", and
        ' all other types blank.
        For Each itm In MainFrm.Grid1.Items
            If MainFrm.Grid1.Columns.Item(colname).Tag = "Money" Then
                itm.SubItems.Add("$0.00")
            ElseIf MainFrm.Grid1.Columns.Item(colname).Tag = "Number" Then
                itm.SubItems.Add("0")
            Else
                itm.SubItems.Add("")
            End If
        Next

        Me.Cursor = Cursors.Arrow

        Update_Column_List()

    End Sub


    Private Sub Update_Column_List()
        Dim i As Object
        Dim head As ColumnHeader
        Dim item As ListViewItem

        Me.ColumnList.Items.Clear()

        For Each head In MainFrm.Grid1.Columns
            ' The first column is never listed, so it cannot be deleted, renamed or retyped from
            ' this dialog.
            If head.Index = 0 Then
                GoTo Skip
            End If
            item = New ListViewItem()
            item.Text = head.Text
            item.SubItems.Add(head.Tag)

            ' The check is made against the values, which equal the keys because totals are stored
            ' under the name as both.
            If MainFrm.TotaledColumns.ContainsValue(item.Text) Then
                item.Checked = True
            Else
                item.Checked = False
            End If

            Me.ColumnList.Items.Add(item)
Skip:
        Next

        For Each i In Me.ColumnList.Items
            Select Case i.SubItems(1).Text()
                Case "Date"
                    i.ImageKey = "Date"
                Case "Text"
                    i.ImageKey = "Text"
                Case "Picture"
                    i.ImageKey = "Picture"
                Case "Money", "Number"

                    ' A Money or Number column that has a formula gets the Calc icon whatever its
                    ' type. A type outside these five tags leaves the item with no image.
                    If MainFrm.ColumnFormulas.ContainsKey(i.Text) Then
                        i.ImageKey = "Calc"
                    ElseIf i.SubItems(1).Text = "Money" Then
                        i.ImageKey = "Money"
                    Else
                        i.ImageKey = "Number"
                    End If
            End Select
        Next


    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If Me.ColumnList.SelectedIndices.Count = 0 Then
            Exit Sub
        End If

        If MsgBox("Is This A Number Column?", MsgBoxStyle.YesNo, "Column Type Question") = MsgBoxResult.Yes Then
            If MsgBox("Is This A Money Column?", MsgBoxStyle.YesNo, "Column Type Question Follow Up") = MsgBoxResult.Yes Then
                Dim temp As String
                Dim i As Object

                MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Money"

                ' Existing cells are rewritten as currency. Under On Error Resume Next, a cell
                ' that cannot be compared to 0 falls through to the next test instead of aborting.
                ' "0" and any text containing "." go straight to FormatCurrency. Longer whole
                ' numbers are read as cents, for example "1250" becomes "12.50" and then "$12.50".
                ' Text of up to two characters gets ".00", so "7" becomes "7.00".
                For Each i In MainFrm.Grid1.Items
                    On Error Resume Next

                    If i.SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text = 0 Then
                        GoTo Skip
                    End If

                    If InStr(1, i.SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text, ".") > 0 Then
                        GoTo Skip
                    End If

                    If Len(Trim(i.SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text)) > 2 Then
                        temp = i.SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text
                        temp = Strings.Left(temp, Len(i.SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text) - 2) & "." & Strings.Right(i.SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text, 2)
                        i.SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text = temp
                    Else
                        i.SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text = i.SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text & ".00"
                    End If
Skip:
                    i.SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text = FormatCurrency(i.SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text, 2)

                Next
            Else
                MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Number"
            End If
        Else
            If MsgBox("Ok.  Will It Hold Pictures?", MsgBoxStyle.YesNo, "Column Type Question Follow Up") = MsgBoxResult.Yes Then
                MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Picture"
            Else
                If MsgBox("Ok.  A Text Column.  Will It Hold Date Values?", MsgBoxStyle.YesNo, "Column Type Question Follow Up") = MsgBoxResult.Yes Then
                    MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Date"
                Else
                    MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Text"
                End If

            End If
        End If

        ' The row keyed "Totals" has its cell reset to "0" for numeric types or blank otherwise,
        ' so a total from the old type does not carry over.
        If MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Number" Or MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Money" Then
            MainFrm.Grid1.Items("Totals").SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text = "0"
        Else
            MainFrm.Grid1.Items("Totals").SubItems(MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Index).Text = ""
        End If


        MainFrm.Update_Header_Props()

        Update_Column_List()

    End Sub

    Private Sub Rename_Column(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameBtn.Click
        Dim findstring As String
        Dim column As String

        If Me.ColumnList.SelectedIndices.Count = 0 Then
            Exit Sub
        End If

        ' Any failure below jumps to nocan, which shows one message and restores the cursor that
        ' may have been set to wait.
        On Error GoTo nocan

        If MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Tag = "Picture" Then
            MsgBox("Picture columns cannot be renamed.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim newname As String

        ' The name is trimmed and spaces become underscores, as in Add_Column, so a blank entry or
        ' a cancel exits.
        newname = Trim(InputBox("Enter new column name."))

        If newname = Nothing Then
            Exit Sub
        End If
        newname = Replace(newname, " ", "_")
        ' The same name again renames nothing; the formula loop below would never end.
        If newname = ColumnList.SelectedItems(0).Text Then Exit Sub

        ' Only the header text changes here. The selected list item still holds the old name until
        ' Update_Column_List runs, so every later lookup uses it as the old key.
        MainFrm.Grid1.Columns.Item(ColumnList.SelectedItems(0).Text).Text = newname

        Me.Cursor = Cursors.WaitCursor

        If MainFrm.LayoutElements.ContainsKey(ColumnList.SelectedItems(0).Text) Then
            ' Moves the entry from the old name to the new one, as is done for the formula below.
            findstring = MainFrm.LayoutElements.Item(ColumnList.SelectedItems(0).Text)
            MainFrm.LayoutElements.Remove(ColumnList.SelectedItems(0).Text)
            MainFrm.LayoutElements.Add(newname, findstring)
        End If

        If MainFrm.ColumnFormulas.ContainsKey(ColumnList.SelectedItems(0).Text) Then
            findstring = MainFrm.ColumnFormulas(ColumnList.SelectedItems(0).Text)
            MainFrm.ColumnFormulas.Remove(ColumnList.SelectedItems(0).Text)
            MainFrm.ColumnFormulas.Add(newname, findstring)
        End If

        'Now update any formulas that use this column
        Dim temp As String
reloop:
        ' Each padded occurrence of the old name is replaced, for example " Qty * Price " becomes
        ' " Quantity * Price ". The scan restarts after each edit and ends when no formula still
        ' contains the padded old name.
        For Each column In MainFrm.ColumnFormulas.Keys
            If InStr(MainFrm.ColumnFormulas(column), " " & ColumnList.SelectedItems(0).Text & " ") Then
                temp = Replace(MainFrm.ColumnFormulas(column), " " & ColumnList.SelectedItems(0).Text & " ", " " & newname & " ")
                MainFrm.ColumnFormulas.Item(column) = temp
                GoTo reloop
            End If
        Next

        ' Totals are keyed and valued by name, so the entry is re-added under the new name for
        ' both.
        If MainFrm.TotaledColumns.ContainsKey(ColumnList.SelectedItems(0).Text) Then
            MainFrm.TotaledColumns.Remove(ColumnList.SelectedItems(0).Text)
            MainFrm.TotaledColumns.Add(newname, newname)
        End If


        ' The grid is saved and then reopened before the list is rebuilt, so the list reflects the
        ' reloaded columns.
        MainFrm.SaveFile(MainFrm.Grid1)

        MainFrm.OpenFile(True)

        Update_Column_List()

        Me.Cursor = Cursors.Arrow

        Exit Sub

nocan:
        MsgBox("There was a problem renaming the column.")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub EntryOptionsBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryOptionsBtn.Click
        If Me.ColumnList.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        EntryColumn = ColumnList.SelectedItems(0).Text

        EntryOptionsFrm.ShowDialog()

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim litem As ListViewItem

        ' Commits the checkboxes exactly as OK does, but keeps the dialog open and has MainFrm
        ' recalculate the totals straight away.
        MainFrm.TotaledColumns.Clear()
        For Each litem In Me.ColumnList.Items
            If litem.Checked = True Then
                MainFrm.TotaledColumns.Add(litem.Text, litem.Text)
            End If
        Next

        MainFrm.RecalculateTotals()
    End Sub

    Private Sub AddColumnBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddColumnBtn.Click
        Dim itm As ListViewItem
        Dim colname As String

        ' The name comes from the text box instead of an InputBox, and the type comes from the
        ' radio buttons instead of a chain of questions. Otherwise the steps match Add_Column.
        colname = Me.ColumnTxt.Text

        If colname = Nothing Then
            Exit Sub
        End If

        colname = Replace(colname, " ", "_")

        If MainFrm.Grid1.Columns.ContainsKey(colname) Then
            MsgBox("This column name already exists.", MsgBoxStyle.Information)
            Exit Sub
        End If

        MainFrm.Grid1.Columns.Add(colname, colname)

        ' If no radio button is checked, no Tag is assigned, and the fill loop below takes the
        ' blank-cell branch.
        If Me.RadioButton1.Checked Then
            MainFrm.Grid1.Columns.Item(colname).Tag = "Text"
        ElseIf Me.RadioButton2.Checked Then
            MainFrm.Grid1.Columns.Item(colname).Tag = "Number"
        ElseIf Me.RadioButton3.Checked Then
            MainFrm.Grid1.Columns.Item(colname).Tag = "Money"
        ElseIf Me.RadioButton4.Checked Then
            MainFrm.Grid1.Columns.Item(colname).Tag = "Picture"
        ElseIf Me.RadioButton5.Checked Then
            MainFrm.Grid1.Columns.Item(colname).Tag = "Date"
        End If

        MainFrm.Update_Header_Props()

        Me.Cursor = Cursors.WaitCursor
        For Each itm In MainFrm.Grid1.Items
            If MainFrm.Grid1.Columns.Item(colname).Tag = "Money" Then
                itm.SubItems.Add("$0.00")
            ElseIf MainFrm.Grid1.Columns.Item(colname).Tag = "Number" Then
                itm.SubItems.Add("0")
            Else
                itm.SubItems.Add("")
            End If
        Next

        Me.Cursor = Cursors.Arrow

        Update_Column_List()

    End Sub
End Class
