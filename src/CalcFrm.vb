Partial Public Class CalcFrm

    ''' <summary>
    ''' Each entry is a snapshot of the whole formula text: as loaded for the chosen column, then
    ''' after each keypad or column click, so Back can restore the earlier text. Collection indexes
    ''' start at 1.
    ''' </summary>
    Private Segments As New Collection

    'Types of Segments: Columns, Numbers, Operators, (, )

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If MainFrm.ColumnFormulas.Count = 0 Then Me.Dispose()

        SortFormulas()

        Me.Dispose()
    End Sub

    Private Sub SortFormulas()

        Dim OutputArray(MainFrm.ColumnFormulas.Count - 1) As String

        Dim i As Integer

        For Each sColumn As String In MainFrm.ColumnFormulas.Keys
            ' Key and formula are joined as "column|formula" so they move together through the
            ' sort, then are split apart below.
            OutputArray(i) = sColumn & "|" & MainFrm.ColumnFormulas.Item(sColumn)
            i += 1
        Next

        cBubbleSort(OutputArray)

        ' Re-adding in sorted order is what gives ColumnFormulas its new order.
        MainFrm.ColumnFormulas.Clear()

        For i = 0 To UBound(OutputArray)
            Dim FoundFormula() As String
            FoundFormula = Split(OutputArray(i), "|")

            MainFrm.ColumnFormulas.Add(FoundFormula(0), FoundFormula(1))
        Next

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Dispose()
    End Sub

    Private Sub CalcFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each Column As ColumnHeader In MainFrm.Grid1.Columns
            If Column.Tag = "Number" Or Column.Tag = "Money" Then
                CurrentColumns.Items.Add(Column.Text)
                ColumnList.Items.Add(Column.Text)
            End If
        Next

        If CurrentColumns.Items.Count = 0 Then MainFrm.ColumnFormulas.Clear()
    End Sub

    Private Sub Column_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentColumns.SelectedIndexChanged
        FormulaBox.Text = FormulaBox.Text & CurrentColumns.Text
        Segments.Add(FormulaBox.Text)
    End Sub

    Private Sub Number_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Digit0Btn.Click, Digit1Btn.Click, Digit2Btn.Click, Digit3Btn.Click, Digit4Btn.Click, Digit5Btn.Click, Digit6Btn.Click, Digit7Btn.Click, Digit8Btn.Click, Digit9Btn.Click
        FormulaBox.Text = FormulaBox.Text & CType(sender, Button).Text
        Segments.Add(FormulaBox.Text)
    End Sub

    Private Sub Operator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusBtn.Click, MinusBtn.Click, TimesBtn.Click, DivideBtn.Click, OpenBracketBtn.Click, CloseBracketBtn.Click
        FormulaBox.Text = FormulaBox.Text & " " & CType(sender, Button).Text & " "
        Segments.Add(FormulaBox.Text)
    End Sub

    Private Sub BackBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackBtn.Click
        On Error Resume Next
        ' Segments(Count - 1) is the snapshot before the newest one, so this restores the text as
        ' it was one click ago. With one snapshot or none there is no earlier text, so the box is
        ' emptied.
        FormulaBox.Text = If(Segments.Count > 1, Segments(Segments.Count - 1), "")
        Segments.Remove(Segments.Count)
    End Sub

    Private Sub cBubbleSort(ByRef inputArray As Object)

        Dim i As Long
        Dim j As Long

        Dim tempFirst As String
        Dim tempLast As Integer


        For i = UBound(inputArray) To LBound(inputArray) Step -1

            For j = LBound(inputArray) + 1 To i

                If Not IsNumeric(inputArray(i)) Then

                    ' Entries look like "Price| Qty * 2 ", so the text before the "|" is the
                    ' column name, "Price".
                    tempLast = InStr(1, inputArray(i), "|")
                    tempFirst = Strings.Left(inputArray(i), tempLast - 1)

                    ' If the earlier entry contains that name, the two entries trade places, so a
                    ' column is calculated before the formulas that use it.
                    If InStr(1, inputArray(j - 1), tempFirst) > 0 Then
                        SwapValues(inputArray(j - 1), inputArray(i))
                    End If

                End If
            Next j
        Next i

    End Sub

    Private Sub SwapValues(ByRef firstValue As Object, ByRef secondValue As Object)

        Dim tempValue As Object

        tempValue = firstValue
        firstValue = secondValue
        secondValue = tempValue

    End Sub

    Private Sub ColumnList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColumnList.SelectedIndexChanged
        FormulaBox.Text = ""
        If MainFrm.ColumnFormulas.ContainsKey(ColumnList.Text) Then
            FormulaBox.Text = Trim(MainFrm.ColumnFormulas.Item(ColumnList.Text))
        End If
        ' Back goes no further than the formula as loaded for this column.
        Segments.Clear()
        Segments.Add(FormulaBox.Text)
    End Sub

    ''' <summary>
    ''' The period is not added to Segments, so Back skips past it.
    ''' </summary>
    Private Sub PeriodBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeriodBtn.Click
        FormulaBox.Text = FormulaBox.Text & "."
    End Sub


    Private Sub ClearBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearBtn.Click
        Segments.Clear()
        FormulaBox.Text = ""
    End Sub

    Private Sub Apply_Formula(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyFormulaBtn.Click

        ' Removing first keeps Add from failing on an existing key. An empty box just leaves the
        ' column without a formula.
        If MainFrm.ColumnFormulas.ContainsKey(ColumnList.Text) Then MainFrm.ColumnFormulas.Remove(ColumnList.Text)

        If FormulaBox.Text <> "" Then
            FormulaBox.Text = Trim(FormulaBox.Text)
            ' The padding puts a space before the first token and after the last, which the
            ' " column " matching of MainFrm.CalculateRow relies on. The column list reload trims it
            ' off.
            MainFrm.ColumnFormulas.Add(ColumnList.Text, " " & FormulaBox.Text & " ")
        End If

    End Sub

    Private Sub RecalculateBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecalculateBtn.Click

        ' This is reset so the warning below reflects only this run.
        MainFrm.bCalcErrors = False

        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            SortFormulas()


            For Each RowItem As ListViewItem In MainFrm.Grid1.Items
                ' The Totals row is skipped here and refilled once all rows are done.
                If RowItem.Text <> "Totals" Then MainFrm.CalculateRow(RowItem)
            Next

            MainFrm.RecalculateTotals()

            If MainFrm.bCalcErrors = True Then
                MsgBox("Some rows did not calculate. They have been highlighted red.", MsgBoxStyle.Exclamation)
            End If

        End If

    End Sub


End Class
