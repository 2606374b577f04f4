Imports System.IO

Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    Private Sub NewFile()
        SaveFileDialog1.Filter = Application.ProductName & " Files (*.vdc)|*.vdc"
        SaveFileDialog1.Title = "Create New File"
        ' The dialog keeps the last name used, so a cancel is seen only once the name is cleared.
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.ShowDialog()
        If SaveFileDialog1.FileName = "" Then Exit Sub
        If File.Exists(SaveFileDialog1.FileName) Then Kill(SaveFileDialog1.FileName)
        sFile = SaveFileDialog1.FileName

        Dim c As ColumnHeader
        InitializeValues()
        TabControl1.Visible = True

        Grid1.Items.Add("Totals", "Totals", "")
        c = New ColumnHeader
        c.Text = "Index"
        c.Tag = "Index"
        c.Width = 100
        Grid1.Columns.Add(c)

        UpdatePanels(5)
        EnableMenus()
        PropertiesFrm.ShowDialog()
    End Sub
    Private Sub EnableMenus()
        ToolsToolStripMenuItem.Enabled = True
        ToolStrip1.Enabled = True
        EditToolStripMenuItem.Enabled = True
        SpreadToolStripMenuItem.Enabled = True
        SaveAsToolStripMenuItem.Enabled = True
        SaveToolStripMenuItem.Enabled = True
        PageSetupToolStripMenuItem.Enabled = True
        PrintPreviewToolStripMenuItem.Enabled = True
        PrintToolStripMenuItem.Enabled = True
        SaveSearchResultsToolStripMenuItem.Enabled = True
    End Sub
    Public Sub OpenFile(ByVal bAuto As Boolean)
        Dim s, aX As String
        Dim MyLine() As String
        Dim iX, iY As Integer

        On Error GoTo ErrorHandler
        ' bAuto opens sFile as it stands, without asking for a file.
        If bAuto = False Then
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            If OpenFileDialog1.FileName = "" Then Exit Sub
            sFile = OpenFileDialog1.FileName
        End If
        If Not File.Exists(sFile) Then Exit Sub

        'Open the file by extracting the file data from the archive file
        If File.Exists(Application.StartupPath & "\data.psc") Then Kill(Application.StartupPath & "\data.psc")
        ExtractArchive("/data.psc")

        InitializeValues()
        TabControl1.Visible = True
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(Application.StartupPath & "\data.psc")
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(",")

            Dim currentRow As String()
            Dim MyItem As ListViewItem

            bLoadingFile = True

            'Lets find all the data
            Do While Not MyReader.EndOfData
                'Lets try and read in the next row
                currentRow = MyReader.ReadFields()
                '/*******************************************************************************************************************************/
                ' The Section between the lines is populated by separate calls to the database, and must be treated separately from the rest of
                ' the specific values; though sIndexKey is incrimented numerically in an order that the rest of the values are expected and 
                ' compared to.  The values of sIndexKey is replaced with the Index Column the user designated as it's Primary Key when entering
                ' and changing information within the program and is used to reference the specific record, and thus it's values is displayed to 
                ' the user instead of sIndexKey.
                '/*******************************************************************************************************************************/
                MyItem = New ListViewItem
                If currentRow(0).ToString = "<Totals>" Or currentRow(0).ToString = "<Grid1Data>" Or currentRow(0).ToString = "<IGrid1Data>" Then
                    If currentRow(0).ToString = "<Totals>" Then
                        Grid1.Items.Add("Totals", "Totals", "")
                        For iX = 2 To currentRow.GetUpperBound(0) - 1 'This number will begin to check all the records
                            Grid1.Items("Totals").SubItems.Add(currentRow(iX).ToString)
                        Next
                    Else
                        MyItem.Text = currentRow(1).ToString
                        For iX = 2 To currentRow.GetUpperBound(0) - 1 'This number will begin to check all the records
                            MyItem.SubItems.Add(currentRow(iX).ToString)
                        Next
                        If currentRow(0).ToString = "<IGrid1Data>" Then
                            MyItem.Checked = True
                            MyItem.ImageKey = "inactive"
                            MyItem.BackColor = Color.DarkGray
                        End If
                        sIndexKey += 1
                        MyItem.Text = sIndexKey
                        Grid1.Items.Add(MyItem)
                        HighlightRowValues(MyItem)
                    End If
                Else
                    iY = 0
                    For Each s In currentRow
                        If s <> currentRow(0).ToString And s <> Nothing Then
                            'Since we have something to work with, lets break it up
                            MyLine = Split(s, "|")
                            iY += 1
                            Select Case currentRow(0).ToString
                                Case "<LockPass>"
                                    LockPass = s
                                Case "<ReportTitle>"
                                    ReportTitle = s
                                Case "<SavedQueries>"
                                    FavoriteSearchesToolStripMenuItem.DropDownItems.Add(s)
                                Case "<Grid1Columns>"
                                    Grid1.Columns.Add(s, s)
                                Case "<TotaledColumns>"
                                    TotaledColumns.Add(s, s)
                                Case "<PrintedColumns>"
                                    PrintedColumns.Add(s, s)
                                Case "<Grid1Formulas>"
                                    ColumnFormulas.Add(MyLine(0), MyLine(1) & " ")
                                Case "<EntryOptions>"
                                    EntryOptions.Add(MyLine(0), s)
                                Case "<LayoutElement>"
                                    For iPos As Integer = 1 To MyLine.Count - 1
                                        If iPos = 1 Then
                                            aX = MyLine(iPos)
                                        Else
                                            aX = aX & "|" & MyLine(iPos)
                                        End If
                                    Next iPos
                                    LayoutElements.Add(MyLine(0), aX)
                                Case "<Grid1Widths>" 'iY would be the column number
                                    Grid1.Columns(iY - 1).Width = Val(s)  'iY = 1 is the SearchLevel, so we will adjust to make the first column number 0
                                Case "<Grid1Types>"
                                    Grid1.Columns(iY - 1).Tag = s  'iY = 1 is the SearchLevel, so we will adjust to make the first column number 0
                                Case "<Grid1Spots>"
                                    Grid1.Columns(iY - 1).DisplayIndex = Val(s)  'iY = 1 is the SearchLevel, so we will adjust to make the first column number 0
                            End Select
                        End If
                    Next
                End If
            Loop
        End Using

        MoveTotals(Grid1)
        bLoadingFile = False
        Update_Header_Props()

        UpdatePanels(3)
        My.Settings.Default_File = sFile

        EnableMenus()

        Exit Sub
ErrorHandler:
        My.Settings.Default_File = ""
        My.Settings.Auto_Open = False
        My.Settings.Save()
        sFile = ""
        MsgBox("The file could not be opened.", MsgBoxStyle.Information)
        Application.Exit()
    End Sub
    Private Sub FormulaEditorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FormulaEditorToolStripMenuItem.Click
        CalcFrm.ShowDialog()
    End Sub
    Public Sub CalculateRow(ByVal MyRow As ListViewItem)
        Dim MyTextScript As MSScriptControl.ScriptControl
        Dim aF, k As String
        Dim oCol As ColumnHeader
        Dim fTotal As Double

        MyTextScript = New MSScriptControl.ScriptControl
        MyTextScript.UseSafeSubset = True
        MyTextScript.Language = "VBScript" 'Set this here so that <> MUST be used for the Not Equal condition
        For Each k In ColumnFormulas.Keys
            aF = ColumnFormulas(k)
            For Each oCol In Grid1.Columns
                If InStr(aF, " " & oCol.Text & " ") <> 0 Then
                    'This is apart of the calculation and thus we will use it
                    If IsNumeric(MyRow.SubItems(oCol.Index).Text) = True Then
                        'We found it, lets substitute the values
                        aF = Replace(aF, " " & oCol.Text & " ", CDbl(MyRow.SubItems(oCol.Index).Text))
                    Else
                        'If it is not a numeric value, there may still be a calculation we can perform; lets see if there is...
                        If ColumnFormulas.ContainsKey(oCol.Text) = False Then GoTo OwnErrorHandler
                    End If
                End If
            Next

            'Lets try to calculate the first formula, if there is a problem, than we will tell them that there is a problem...
            On Error GoTo OwnErrorHandler
            aF = Trim(aF)
            fTotal = MyTextScript.Eval(aF)
            If Grid1.Columns(k).Tag = "Money" Then
                MyRow.SubItems(Grid1.Columns(k).Index).Text = FormatCurrency(fTotal, 2)
            Else
                MyRow.SubItems(Grid1.Columns(k).Index).Text = fTotal
            End If
            MyRow.UseItemStyleForSubItems = False
            MyRow.BackColor = Color.White
            Continue For
OwnErrorHandler:
            ' Clears the error being handled, so that the next formula's error is trapped too.
            On Error GoTo -1
            On Error GoTo 0
            MyRow.UseItemStyleForSubItems = True
            MyRow.BackColor = Color.Red
            bCalcErrors = True
        Next k
    End Sub
    Public Sub RecalculateTotals()
        Dim X As ListViewItem
        Dim aX As ColumnHeader

        If Grid1.Items.ContainsKey("Totals") Then Grid1.Items.RemoveByKey("Totals")
        Grid1.Items.Add("Totals", "Totals", "")
        For Each aX In Grid1.Columns
            Grid1.Items("Totals").SubItems.Add("0")
        Next

        For Each X In Grid1.Items
            If X.Text <> "Totals" And X.Checked = False Then
                UpdateTotals(Grid1, X, True)
            End If
        Next
    End Sub
End Class
