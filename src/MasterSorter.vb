''' <summary>
''' Compares two grid rows by their cells in column iColumn, as text, dates or numbers
''' (SearchType), ascending while MainFrm.bSortOrder is True and descending otherwise.
''' </summary>
Public Class MasterSorter
    Implements IComparer

    Public iColumn As Integer
    Public SearchType As String

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim sX As String = CellText(x), sY As String = CellText(y)
        Dim iResult As Integer

        Select Case SearchType
            Case "Date"
                iResult = Date.Compare(If(IsDate(sX), CDate(sX), Date.MinValue), If(IsDate(sY), CDate(sY), Date.MinValue))
            Case "Number"
                ' A money cell such as "$1,234.50" reads as a number through VB conversion.
                iResult = If(IsNumeric(sX), CDbl(sX), 0).CompareTo(If(IsNumeric(sY), CDbl(sY), 0))
            Case Else
                iResult = String.Compare(sX, sY)
        End Select

        If MainFrm.bSortOrder Then Return iResult
        Return -iResult
    End Function

    Private Function CellText(ByVal row As ListViewItem) As String
        If iColumn < row.SubItems.Count Then Return row.SubItems(iColumn).Text
        Return ""
    End Function
End Class
