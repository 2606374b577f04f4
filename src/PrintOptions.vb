''' <summary>
''' Dialog that shows the report title, the columns to print, the font size and three print flags,
''' taking them from MainFrm and My.Settings when it loads. OK writes every value back to the same
''' places and closes, while Cancel closes without writing anything.
''' </summary>
Public Class PrintOptions

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim FieldText As Object
        ' The collection is rebuilt from the checked items, so a column that is unchecked here is
        ' dropped. Each column's text serves as both key and value.
        MainFrm.PrintedColumns.Clear()
        For Each FieldText In PrintedList.CheckedItems
            MainFrm.PrintedColumns.Add(FieldText, FieldText)
        Next FieldText
        MainFrm.FontSize = FontNumber.Value
        MainFrm.ReportTitle = Trim(TitleBox.Text)
        My.Settings.Print_Lines = LinesChk.Checked
        My.Settings.Print_Inactive = PrintInactiveChk.Checked
        My.Settings.Bold_Headers = BoldChk.Checked
        Dispose()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Dispose()
    End Sub

    Private Sub PrintOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ColumnItem As ColumnHeader
        TitleBox.Text = MainFrm.ReportTitle
        For Each ColumnItem In MainFrm.Grid1.Columns
            ' The column at index 0 is never listed, so this dialog cannot add it to
            ' PrintedColumns.
            If ColumnItem.Index <> 0 Then
                ' A column is pre-checked when its header text is already a value in
                ' PrintedColumns.
                If MainFrm.PrintedColumns.ContainsValue(ColumnItem.Text) Then
                    PrintedList.Items.Add(ColumnItem.Text, True)
                Else
                    PrintedList.Items.Add(ColumnItem.Text, False)
                End If
            End If
        Next ColumnItem
        FontNumber.Value = MainFrm.FontSize
        LinesChk.Checked = My.Settings.Print_Lines
        PrintInactiveChk.Checked = My.Settings.Print_Inactive
        BoldChk.Checked = My.Settings.Bold_Headers

    End Sub
End Class
