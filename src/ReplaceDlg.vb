''' <summary>
''' Replaces text in MainFrm.Grid1, either in one chosen column or in every cell, skipping any row
''' whose first cell reads "Totals". CaseChk checked gives a case-sensitive match; unchecked ignores
''' case.
''' </summary>
Public Class ReplaceDlg

    Private Sub ReplaceBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub ReplaceDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Add Column Names
        Me.ListBox1.Items.Clear()
        For Each objHead As ColumnHeader In MainFrm.Grid1.Columns
            ' Column 0 is never offered in the list.
            If Not objHead.Index = 0 Then
                Me.ListBox1.Items.Add(objHead.Text)
            End If
        Next
    End Sub
    Private Sub ReplaceSelectedBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReplaceSelectedBtn.Click

        ' With no selection ListBox1.Text is empty, which VB treats as equal to Nothing, so the
        ' handler stops.
        If Me.ListBox1.Text = Nothing Then
            Exit Sub
        End If

        ' Turns the selected entry into the sub-item index read from each row.
        Dim intColNum As Integer = MainFrm.Grid1.Columns(Me.ListBox1.Text).Index

        Dim strWork As String
        For Each lvwItem As ListViewItem In MainFrm.Grid1.Items
            If Not lvwItem.Text = "Totals" Then
                If Me.CaseChk.Checked = True Then
                    strWork = Replace(lvwItem.SubItems(intColNum).Text, Me.SearchBox.Text, Me.ReplaceBox.Text)
                Else
                    ' Start 1 and count -1 replace every occurrence; CompareMethod.Text ignores
                    ' case, so searching "abc" also replaces "ABC".
                    strWork = Replace(lvwItem.SubItems(intColNum).Text, Me.SearchBox.Text, Me.ReplaceBox.Text, 1, -1, CompareMethod.Text)
                End If
                lvwItem.SubItems(intColNum).Text = strWork
            End If
        Next
    End Sub

    Private Sub ReplaceEverywhereBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReplaceEverywhereBtn.Click

        If Me.ListBox1.Text = Nothing Then
            Exit Sub
        End If

        Dim intColNum As Integer = MainFrm.Grid1.Columns(Me.ListBox1.Text).Index

        Dim strWork As String
        For Each lvwItem As ListViewItem In MainFrm.Grid1.Items
            If Not lvwItem.Text = "Totals" Then
                ' SubItems includes index 0, the row's own text, so this also changes the first
                ' column.
                For Each lvwSubItem As ListViewItem.ListViewSubItem In lvwItem.SubItems
                    If Me.CaseChk.Checked = True Then
                        strWork = Replace(lvwSubItem.Text, Me.SearchBox.Text, Me.ReplaceBox.Text)
                    Else
                        strWork = Replace(lvwSubItem.Text, Me.SearchBox.Text, Me.ReplaceBox.Text, 1, -1, CompareMethod.Text)
                    End If
                    lvwSubItem.Text = strWork
                Next
            End If
        Next
    End Sub

End Class
