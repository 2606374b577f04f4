' Builds a new database from a delimited text file. It loads the file into the Grid1 list view,
' asks the user for a save path, a delimiter, header names and column types, and then saves with
' SaveFile. Each column's Tag carries its type, and a "Totals" item holds one cell per column.
' sFile is the shared path: the import replaces it, saving search results swaps it and restores
' it, and both package methods open the package at sFile. Two other members read one part of that
' package or replace one part in it.
Imports System.IO

Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    Public FontSize As Single = 10
    ''' <summary>
    ''' These tables start empty with each new form, and no code in this file reads or fills them.
    ''' </summary>
    Public EntryOptions As New Hashtable()
    Public TotaledColumns As New Hashtable()
    Public LayoutElements As New Hashtable()
    Public PrintedColumns As New Hashtable()
    Public ColumnFormulas As New Generic.Dictionary(Of String, String)

    ''' <summary>
    ''' InitializeComponent must run first so that Grid1, the dialogs and the panels exist before
    ''' any handler uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs in a fixed order: save the open database, pick the source, pick the target, pick the
    ''' delimiter, fill the grid, optionally rename and type the columns, then save to the new path.
    ''' </summary>
    Private Sub ImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportToolStripMenuItem.Click
        ' The import replaces sFile and refills the grid, so the open database is saved first.
        If sFile <> "" Then
            SaveFile(Grid1)
        End If
        Dim result As DialogResult = OpenFileDialog1.ShowDialog()
        If result = Windows.Forms.DialogResult.Cancel Then
            Return
        End If

        Dim sImportFile As String = OpenFileDialog1.FileName
        If Not System.IO.File.Exists(sImportFile) Then
            Return
        End If

        MsgBox("Now you will be asked to enter the name of the file you want to save your imported file as and to select it's location.", MsgBoxStyle.Information, Nothing)
        ' The dialog keeps the last name used, so the name is cleared first. A cancel stops the
        ' import.
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Return
        End If
        Dim sDelimiters As String
        sDelimiters = InputBox("Enter Column Seperator To Use. Default Is Comma.", "Enter Delimiter", ",")
        ' A cancelled InputBox returns an empty string, which equals Nothing here. It is asked
        ' before anything is deleted or cleared, so a cancel leaves the open database as it was.
        If sDelimiters = Nothing Then
            Return
        End If
        ' An existing file at the target path is deleted before SaveFile writes there.
        If System.IO.File.Exists(SaveFileDialog1.FileName) Then
            Kill(SaveFileDialog1.FileName)
        End If

        ' From here on sFile names the new database, and the final SaveFile writes to it.
        If SaveFileDialog1.FileName = "" And sFile = "" Then
            Return
        Else
            sFile = SaveFileDialog1.FileName
        End If

        InitializeValues()
        TabControl1.Visible = True


        ' Column 0 holds each row's running key in the item's Text, so the imported fields start
        ' at column 1.
        Grid1.Columns.Add("Index", "Index")
        Grid1.Columns("Index").Tag = "Index"
        Dim sColTitleRow As String = ""

        ' Counts the lines the parser rejected; it is reported after the questions.
        Dim iFaultCount As Integer

        Using MyReader As New FileIO.TextFieldParser(sImportFile)
            Dim currentRow As String()
            Dim sValue As String

            'Loop through all fields in the file.
            'If any lines are corrupt, report an error and continue parsing.

            MyReader.TextFieldType = FileIO.FieldType.Delimited
            ' The whole entered string is passed as a single delimiter, so "||" splits only on the
            ' two-character sequence.
            MyReader.SetDelimiters(sDelimiters)
            Me.Cursor = Cursors.WaitCursor

            Do While Not MyReader.EndOfData
                Try
                    currentRow = MyReader.ReadFields()
                    Dim lstViewItem As New ListViewItem
                    ' sIndexKey continues from whatever value it already holds, and each row's key
                    ' becomes its item text.
                    sIndexKey = sIndexKey + 1
                    lstViewItem.Text = sIndexKey
                    Grid1.Items.Add(lstViewItem)

                    ' Only the first row read fills this preview; for example, fields Name and Age
                    ' give " Name Age".
                    If sColTitleRow = "" Then  'this is tricky too, assign to first row if needed

                        'assign names for the column headers
                        For Each sValue In currentRow
                            sColTitleRow = sColTitleRow + " " + sValue
                        Next
                    End If

                    For Each sValue In currentRow

                        ' Columns grow as needed. With only Index present, adding field one finds
                        ' SubItems.Count 1, so 1 < 2 and a column named "0" is added. The next
                        ' field adds "1", and so on.
                        If Grid1.Columns.Count < lstViewItem.SubItems.Count + 1 Then
                            Grid1.Columns.Add(CStr(Grid1.Columns.Count - 1), CStr(Grid1.Columns.Count - 1))
                            Grid1.Columns(Grid1.Columns.Count - 1).Tag = "Text"
                        End If
                        lstViewItem.SubItems.Add(sValue)


                    Next
                Catch ex As FileIO.MalformedLineException
                    ' ReadFields throws before an item is created, so a bad line adds no row and
                    ' uses up no key.
                    iFaultCount = iFaultCount + 1
                End Try
            Loop
        End Using
        RecordCountPanel.Text = "Checking Integrity Of Records..."
        For Each LvItem As ListViewItem In Grid1.Items

            ' Pads short rows with empty cells. With five columns, a row holding two cells gets
            ' three more.
            Do While LvItem.SubItems.Count <= Grid1.Columns.Count - 1
                LvItem.SubItems.Add("")
            Loop
        Next
        ' Adds the Totals row last, keyed "Totals" so that later code can find it by name, with a
        ' "0" cell for each column not tagged "Totals".
        Grid1.Items.Add("Totals", "Totals", "")
        Dim GrdColumns As Object
        For Each GrdColumns In Grid1.Columns
            If GrdColumns.Tag <> "Totals" Then
                Grid1.Items("Totals").SubItems.Add("0")
            End If
        Next


        ' On Yes, only the columns are rebuilt. The first row stays in the grid as data, and the
        ' Totals row keeps its cells.
        If MsgBox("Would you like to use the first row which contains the following values for your column headers?" + ControlChars.CrLf + sColTitleRow, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            'There Is at least one Item
            Grid1.Columns.Clear()
            Grid1.Columns.Add("Index", "Index")
            Grid1.Columns("Index").Tag = "Index"
            Grid1.Columns("Index").Width = 100

            Dim sSafeColumnName As String
            ' Names come from the selected item, or from item 0 when nothing is selected. Item 0
            ' is the first row read, because Totals was added last.
            If Grid1.SelectedItems.Count = 0 Then
                Grid1.Items(0).Selected = True
            End If
            For iIndex As Integer = 1 To Grid1.SelectedItems.Item(0).SubItems.Count - 1

                ' Spaces become underscores, so "First Name" gives the key and header
                ' "First_Name".
                sSafeColumnName = Replace(Grid1.SelectedItems.Item(0).SubItems(iIndex).Text, " ", "_")
                ' A column built from an empty cell has an empty key and cannot be found by key,
                ' so it is tagged by position. Later the typing loop skips it because its text is
                ' empty.
                If sSafeColumnName = "" Then
                    Grid1.Columns.Add(sSafeColumnName, sSafeColumnName)
                    Grid1.Columns(Grid1.Columns.Count - 1).Tag = "Text"
                Else
                    Grid1.Columns.Add(sSafeColumnName, sSafeColumnName)
                    Grid1.Columns(sSafeColumnName).Tag = "Text"
                End If

            Next
        End If

        ' Every column that is not asked about keeps the "Text" tag it got when it was created.
        If MsgBox("Would you like to set the column data types now?  If you don't then all columns will be set to Text type.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim ColHead As ColumnHeader
            For Each ColHead In Grid1.Columns
                If ColHead.Text <> "Index" And ColHead.Text <> "" Then
                    If MsgBox("Is This A Number Column?  Column Name:  " + ColHead.Text, MsgBoxStyle.YesNo, "Column Type Question") = MsgBoxResult.Yes Then
                        If MsgBox("Is This A Money Column?", MsgBoxStyle.YesNo, "Column Type Question Follow Up") = MsgBoxResult.Yes Then
                            ColHead.Tag = "Money"
                            Dim lstItem As Object
                            ' Cells that are not numeric, are zero, or already hold a "." stay
                            ' unchanged. Any other whole number is read as cents: "12345" becomes
                            ' "123.45", and then FormatCurrency formats it with two decimals in
                            ' the current culture.
                            For Each lstItem In Grid1.Items
                                If Not IsNumeric(lstItem.SubItems(Grid1.Columns.Item(ColHead.Text).Index).Text) Then

                                ElseIf lstItem.SubItems(Grid1.Columns.Item(ColHead.Text).Index).Text = 0 Then
                                ElseIf InStr(1, lstItem.SubItems(Grid1.Columns.Item(ColHead.Text).Index).Text, ".") > 0 Then
                                Else
                                    ' A value of one or two characters cannot be split into units
                                    ' and cents, so "7" becomes "7.00" instead.
                                    If Len(Trim(lstItem.SubItems(Grid1.Columns.Item(ColHead.Text).Index).Text)) > 2 Then
                                        Dim sStringToTruncate As String = lstItem.SubItems(Grid1.Columns.Item(ColHead.Text).Index).Text
                                        Dim sTruncatedString As String
                                        sTruncatedString = Strings.Left(sStringToTruncate, (Len(lstItem.SubItems(Grid1.Columns.Item(ColHead.Text).Index).Text)) - 2)
                                        sTruncatedString = sTruncatedString + "." + Strings.Right(lstItem.SubItems(Grid1.Columns.Item(ColHead.Text).Index).Text, 2)
                                        lstItem.SubItems(Grid1.Columns.Item(ColHead.Text).Index).Text = sTruncatedString
                                    Else
                                        lstItem.SubItems(Grid1.Columns.Item(ColHead.Text).Index).Text = lstItem.SubItems(Grid1.Columns.Item(ColHead.Text).Index).Text & ".00"
                                    End If
                                    lstItem.SubItems(Grid1.Columns.Item(ColHead.Text).Index).Text = FormatCurrency(lstItem.SubItems(Grid1.Columns.Item(ColHead.Text).Index).Text, 2)
                                End If

                            Next
                        Else
                            ' A Number column only changes its tag; its cell text is not touched.
                            Grid1.Columns(ColHead.Text).Tag = "Number"
                        End If
                    ElseIf MsgBox("Ok.  Will It Hold Pictures?", MsgBoxStyle.YesNo, "Column Type Question Follow Up") = MsgBoxResult.Yes Then
                        Grid1.Columns(ColHead.Text).Tag = "Picture"
                    ElseIf MsgBox("Ok.  A Text Column.  Will It Hold Date Values?", MsgBoxStyle.YesNo, "Column Type Question Follow Up") = MsgBoxResult.Yes Then
                        Grid1.Columns(ColHead.Text).Tag = "Date"
                    Else
                        Grid1.Columns(ColHead.Text).Tag = "Text"
                    End If
                    ' Number and Money columns get a "0" total, and every other answered column
                    ' gets a blank total.
                    If Grid1.Columns(ColHead.Text).Tag = "Number" Or Grid1.Columns(ColHead.Text).Tag = "Money" Then
                        Grid1.Items("Totals").SubItems(Grid1.Columns(ColHead.Text).Index).Text = "0"
                    Else
                        Grid1.Items("Totals").SubItems(Grid1.Columns(ColHead.Text).Index).Text = ""
                    End If
                    ' Runs once for each column that was answered.
                    Update_Header_Props()
                End If
            Next
        End If


        ' The skip count is shown only after all the questions, and before the final save.
        If iFaultCount > 0 Then
            MsgBox(iFaultCount & " lines skipped due to errors.")
        End If

        ' Saves to the new sFile, marks the document unmodified, and records the path as the
        ' default file for the next start.
        SaveFile(Grid1)
        DocumentPanel.Text = "Document Unmodified"
        UpdatePanels(3)
        My.Settings.Default_File = sFile
        EnableMenus()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' SaveFile writes to the path in sFile, so sFile is pointed at the chosen file for one call
    ''' and then set back.
    ''' </summary>
    Private Sub SaveSearchResultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSearchResultsToolStripMenuItem.Click

        Dim dlgResult As DialogResult = SaveFileDialog1.ShowDialog()
        If dlgResult = Windows.Forms.DialogResult.Cancel Then
            Return
        End If
        If SaveFileDialog1.FileName = "" Then
            Return
        End If


        Dim sTempCurrentLoadedFile As String
        sTempCurrentLoadedFile = sFile
        sFile = SaveFileDialog1.FileName
        ' An existing file at the chosen path is deleted before SaveFile writes the search list
        ' there.
        If System.IO.File.Exists(sFile) Then
            Kill(sFile)
        End If
        SaveFile(SearchListView)
        sFile = sTempCurrentLoadedFile

    End Sub

    ''' <summary>
    ''' Copies one part from the package at sFile into a file in the program's startup folder. It
    ''' finishes without a message whether or not the copy worked.
    ''' </summary>
    Public Sub ExtractArchive(ByVal sExtractFile As String)

        ' Any error jumps to the handler, which falls through to the same Close, so an opened package
        ' is closed on both paths.
        On Error GoTo ErrHandler
        ' Opened for reading only: Mono writes a package opened for writing back as an empty zip
        ' when it is closed, even where the file was not a package.
        Dim package As Packaging.Package = Packaging.Package.Open(sFile, FileMode.Open, FileAccess.Read)
        Dim sFileName As String
        Dim partXML As Packaging.PackagePart = Nothing


        ' sExtractFile is the part's relative URI, in the form AddFileToZip stores, such as
        ' "/My_Photo.jpg".
        Dim partUriXml As New Uri(sExtractFile, UriKind.Relative)

        partXML = package.GetPart(partUriXml)

        ' Dropping the leading "/" leaves the part's name, which becomes the output file name.
        sFileName = partXML.Uri.OriginalString.Substring(1)
        Dim RemoteStream As System.IO.Stream
        RemoteStream = partXML.GetStream()

        ' The buffer is sized to the whole part, so the read loop below fills it exactly.
        Dim bytes As Byte() = New Byte(RemoteStream.Length - 1) {}
        Dim iRead, iCount As Integer
        ' A read may give fewer bytes than asked for, so it goes on until the part is all read.
        Do
            iCount = RemoteStream.Read(bytes, iRead, bytes.Length - iRead)
            iRead += iCount
        Loop While iCount > 0 And iRead < bytes.Length

        ' Every underscore becomes a space, which undoes the space-to-underscore step in
        ' AddFileToZip: "My_Photo.jpg" becomes "My Photo.jpg".
        sFileName = sFileName.Replace("_", " ")
        File.WriteAllBytes(Application.StartupPath & "\" & sFileName, bytes)
ErrHandler:
        ' A package that could not be opened is Nothing and has nothing to close.
        If package IsNot Nothing Then package.Close()

    End Sub

    ''' <summary>
    ''' Stores one file's bytes as a part in the package at sFile and returns an ArchiveFile whose
    ''' Uri is that part's name.
    ''' </summary>
    Public Function AddFileToZip(ByVal filePath As String, Optional ByVal uri As String = "") As ArchiveFile
        'Open the zip archive
        Dim archiveFile As New ArchiveFile(filePath)
        ' Read before the package is opened, so a missing or locked file leaves no package open.
        Dim bytes As Byte() = File.ReadAllBytes(filePath)
        Dim package As Packaging.Package = Packaging.Package.Open(sFile, FileMode.OpenOrCreate, FileAccess.ReadWrite)


        'Get the uri
        If (uri <> "") Then
            ' A supplied URI only has its backslashes turned into slashes, so "\pics\a.jpg"
            ' becomes "/pics/a.jpg", and spaces are kept.
            uri = uri.Replace("\", "/")
        Else
            ' Without a URI, the file name is used: "C:\x\My Photo.jpg" becomes "/My_Photo.jpg".
            uri = "/" + Path.GetFileName(filePath)
            uri = uri.Replace(" ", "_")
        End If
        Dim partUriXml As New Uri(uri, UriKind.Relative)
        ' Every part gets this content type, whatever kind of file it holds.
        Dim contentType As String = "application/zip"


        'Create the part
        package.DeletePart(partUriXml)
        Dim part As Packaging.PackagePart = Nothing
        part = package.CreatePart(partUriXml, contentType, Packaging.CompressionOption.Normal)

        ' Sets the Modified date of the whole package, not of the part, from the ArchiveFile.
        part.Package.PackageProperties.Modified = archiveFile.Modified
        part.GetStream(FileMode.Create).Write(bytes, 0, bytes.Length)
        archiveFile.Uri = uri
        ' Closing the package writes the new part to disk.
        package.Close()
        Return archiveFile
    End Function

    ''' <summary>
    ''' The toolbar button does exactly what the Print menu item does.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        PrintToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Resets the record and page counters at the start of each print run, so a second preview or
    ''' print begins again at the first record on page 1.
    ''' </summary>
    Private Sub PreviewDocument_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PreviewDocument.BeginPrint
        iRecord = 0
        iPages = 1
    End Sub

End Class
