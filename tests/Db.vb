''' <summary>
''' Builds test databases the way a user does: File > New with Database Properties' Add Column,
''' and records through the Edit Data form.
''' </summary>
Public Module Db
    Private ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "vdc-tests-" & Guid.NewGuid().ToString("N"))

    ''' <summary>A path in this run's own folder, for a file that does not exist yet. The folder holds no
    ''' .bmp, .png, .jpg, .gif or .tif file (pictures are saved as .dib): Mono's file dialogs make
    ''' thumbnails of those on a thread that can deadlock with the dialog's closing.</summary>
    Public Function NewPath(ByVal name As String) As String
        IO.Directory.CreateDirectory(Folder)
        Return IO.Path.Combine(Folder, name)
    End Function

    ''' <summary>File > New, then one Add Column a "Name:Type" spec (Text, Number, Money, Picture, Date),
    ''' the Number and Money columns totalled.</summary>
    Public Function NewDatabase(ByVal name As String, ParamArray columns As String()) As String
        Dim sFile As String = NewPath(name)
        ' Search tabs of earlier databases stay open, so the spreadsheet tab is picked again.
        Run(Sub()
                Main.TabControl1.SelectedIndex = 0
                Main.NewToolStripMenuItem.PerformClick()
            End Sub,
            Type(sFile),
            Sub(dialog)
                Dim properties As PropertiesFrm = dialog
                Dim types As RadioButton() = {properties.RadioButton1, properties.RadioButton2, properties.RadioButton3, properties.RadioButton4, properties.RadioButton5}
                For Each spec As String In columns
                    Dim parts As String() = spec.Split(":"c)
                    properties.ColumnTxt.Text = parts(0)
                    types(Array.IndexOf({"Text", "Number", "Money", "Picture", "Date"}, parts(1))).Checked = True
                    properties.AddColumnBtn.PerformClick()
                Next
                ' Number and Money columns get running totals.
                For Each column As ListViewItem In properties.ColumnList.Items
                    column.Checked = column.SubItems(1).Text = "Number" Or column.SubItems(1).Text = "Money"
                Next
                properties.OK_Button.PerformClick()
            End Sub)
        Return sFile
    End Function

    ''' <summary>Adds each row through the Edit Data form, one value a box in column order.</summary>
    Public Sub AddRecords(ParamArray rows As String()())
        Run(Sub() Main.EditRecordBtn.PerformClick(),
            Sub(dialog)
                Dim edit As editFrm = dialog
                For Each row As String() In rows
                    Dim boxes As Control() = edit.FlowLayoutPanel1.Controls.Cast(Of Control).Where(Function(c) Not TypeOf c Is Label).ToArray()
                    For i As Integer = 0 To row.Length - 1
                        boxes(i).Text = row(i)
                    Next
                    edit.NewToolStripButton.PerformClick()
                Next
                edit.Close()
            End Sub)
    End Sub

    ''' <summary>The cells of each grid row, Totals last, as "a|b|c".</summary>
    Public Function Rows() As String()
        Return Main.Grid1.Items.Cast(Of ListViewItem).Select(Function(item) String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function
End Module
