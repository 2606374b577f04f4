''' <summary>
''' A form for laying out a record-entry page over the rows of MainFrm.Grid1, which is then used to
''' browse, add, update and delete those rows once the lock button is checked. On load it rebuilds
''' its controls from the pipe-separated strings in MainFrm.LayoutElements, keyed by control name,
''' and on closing it writes every control in DesignBox back in the same field order. Each input
''' control is named after a grid column header, and that name is how LoadData and the add and
''' update buttons pair controls with cells. Dragging and resizing are busy loops that poll the
''' cursor and pump messages while the shared bMouseDown flag stays set. CurrentObject is the
''' control that clicks, keys, font and z-order buttons act on, and CurrentIndex is the grid row
''' being shown.
''' </summary>
Public Class LayoutFrm
    ''' <summary>
    ''' Pixel step for snapping in drags, resizes and arrow-key moves. For example, a left edge
    ''' computed as 137 becomes Round(13.7) * 10 = 140.
    ''' </summary>
    Private Const GridSize = 10
    ''' <summary>
    ''' Grid row shown and edited. It is taken from the grid selection on load, or stays 0 if
    ''' nothing is selected, is moved by NavButtons, and is used by the update and delete buttons.
    ''' </summary>
    Private CurrentIndex As Integer
    ''' <summary>
    ''' Cursor position inside the control at mouse down (YOffset is its vertical part). dragControl
    ''' subtracts it so the control keeps its grab point instead of jumping its top-left corner to
    ''' the cursor.
    ''' </summary>
    Private XOffset As Integer
    Private YOffset As Integer
    ''' <summary>
    ''' Loop flag for dragControl and ControlResize. The mouse-up handlers clear it while those
    ''' loops call Application.DoEvents, and that is the only way the loops end.
    ''' </summary>
    Private bMouseDown As Boolean
    ''' <summary>
    ''' Selected control. It is DesignBox itself after loading, so buttons used before anything is
    ''' clicked act on the design surface.
    ''' </summary>
    Private CurrentObject As Control
    Private Sub LayoutFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' FormClosing has already copied the layout into MainFrm.LayoutElements by the time this
        ' runs.
        Me.Dispose()
    End Sub

    Private Sub LayoutFrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Build context menu based on grid columns
        For Each obj As ColumnHeader In MainFrm.Grid1.Columns
            ' Column 0 holds the record key set in AddRecordBtn_Click, so it gets no menu item.
            ' Every other header becomes a menu item that adds a control of that name.
            If obj.Index <> 0 Then EditStrip.DropDownItems.Add(obj.Text)
        Next
        'Set current index
        If MainFrm.Grid1.SelectedItems.Count > 0 Then CurrentIndex = MainFrm.Grid1.SelectedItems(0).Index
        'Load form design 
        Dim DE As DictionaryEntry
        Dim sPairs As String()
        ' Each value reads type|width|height|left|top|text|tag|forecolor|fontname|fontsize, as
        ' written in FormClosing. Field 0 picks the control class, and type names not listed below
        ' are skipped.
        For Each DE In MainFrm.LayoutElements
            sPairs = Split(DE.Value, "|")
            Select Case sPairs(0)
                Case "System.Windows.Forms.PictureBox"
                    Dim MyPix As New PictureBox
                    SetProperties(MyPix, sPairs, DE.Key)
                    AddHandler MyPix.DoubleClick, New EventHandler(AddressOf ClipArt_MouseDBLClick)
                    MyPix.BackColor = Color.Gray
                    ' A picture named after a grid column is a field picture whose image comes
                    ' from each record in LoadData. Any other picture is clip art named after its
                    ' archive file, which is extracted to the startup folder and loaded now. If
                    ' loading fails, the gray box stays.
                    If MainFrm.Grid1.Columns.ContainsKey(MyPix.Name) Then
                        MyPix.Tag = "Picture"
                    Else
                        MyPix.Tag = "Clip"
                        MainFrm.ExtractArchive("/" & MyPix.Name)
                        Try
                            MyPix.Load(IO.Path.Combine(Application.StartupPath, MyPix.Name))
                        Catch
                        End Try
                    End If
                Case "System.Windows.Forms.ComboBox"
                    Dim MyCBX As New ComboBox
                    SetProperties(MyCBX, sPairs, DE.Key)
                    ' The column's tag, such as "Date", is carried on the control so the
                    ' text-change and update logic treat it like that column's text box.
                    MyCBX.Tag = MainFrm.Grid1.Columns.Item(DE.Key).Tag
                    MyCBX.Text = DE.Key
                    ' Entries from index 2 onward become the list choices. A value with four
                    ' fields gives two items, fields 2 and 3, and one with two fields or fewer
                    ' gives none.
                    Dim mLine() = Split(MainFrm.EntryOptions.Item(DE.Key), "|")
                    Dim n As Integer = 2
                    While n <= UBound(mLine)
                        MyCBX.Items.Add(mLine(n))
                        n += 1
                    End While
                Case "System.Windows.Forms.TextBox"
                    Dim MyTXT As New TextBox
                    SetProperties(MyTXT, sPairs, DE.Key)
                    ' With Multiline on, the saved height takes effect, which a single-line text
                    ' box would override with its font height.
                    MyTXT.AcceptsReturn = True
                    MyTXT.WordWrap = True
                    MyTXT.Multiline = True
                    MyTXT.Tag = MainFrm.Grid1.Columns.Item(DE.Key).Tag

                    ' Shows the column name until LoadData writes the record's value over it.
                    MyTXT.Text = DE.Key
                    AddHandler MyTXT.TextChanged, New EventHandler(AddressOf Object_TextChange)
                    AddHandler MyTXT.LostFocus, New EventHandler(AddressOf Text_LostFocus)
                Case "System.Windows.Forms.Label"
                    Dim MyLabel As New Label
                    SetProperties(MyLabel, sPairs, DE.Key)
                    AddHandler MyLabel.DoubleClick, New EventHandler(AddressOf Label_MouseDoubleClick)
                    ' Only labels take field 5. Other controls show their name or the record value
                    ' instead of the saved text.
                    MyLabel.Text = sPairs(5)
                Case "System.Windows.Forms.GroupBox"
                    Dim MyLine As New GroupBox
                    SetProperties(MyLine, sPairs, DE.Key)
                    ' A height of exactly 2 is how a line made by LineBtn_Click is recognised on
                    ' reload, and the Line tag it gets back stops ControlResize from changing its
                    ' height.
                    If MyLine.Height = 2 Then
                        MyLine.BackColor = Color.Black
                        MyLine.Tag = "Line"
                    End If
            End Select
        Next

        'Draw ruler
        Dim theGraph As Graphics = PictureBox1.CreateGraphics
        Dim nCnt As Integer
        For nCnt = 1 To 15
            Dim lblRuler As New Label
            lblRuler.Top = DesignBox.Top + 2
            lblRuler.Left = theGraph.DpiX * nCnt
            lblRuler.BackColor = Color.Transparent
            lblRuler.Text = nCnt
            PictureBox1.Controls.Add(lblRuler)
        Next
        For nCnt = 1 To 15
            Dim lblRuler As New Label
            lblRuler.Top = theGraph.DpiY * nCnt
            lblRuler.Left = 2
            lblRuler.BackColor = Color.Transparent
            lblRuler.Text = nCnt
            PictureBox2.Controls.Add(lblRuler)
        Next
        theGraph.Dispose()
        'Move all text boxes in front of clip art
        For Each obj As Control In DesignBox.Controls
            ' Label and TextBox controls are raised above pictures loaded earlier in the loop, so
            ' clip art does not cover them.
            If obj.GetType.ToString.Contains("Text") Or obj.GetType.ToString.Contains("Label") Then
                obj.BringToFront()
            End If
        Next
        ' SetProperties leaves the last loaded control selected, so the selection is reset to the
        ' design surface.
        CurrentObject = DesignBox
        LoadData(CurrentIndex)
    End Sub
    ''' <summary>
    ''' Wires selection and drag handlers, then applies saved size, position, colour and font from
    ''' fields 1 to 4 and 7 to 9. Those strings are converted implicitly to numbers, so a
    ''' non-numeric field throws. The control is added to DesignBox and selected, and callers set
    ''' tags and text afterwards.
    ''' </summary>
    Private Sub SetProperties(ByVal MyObject As Control, ByVal sPairs() As String, ByVal sKey As String)
        AddHandler MyObject.Click, New EventHandler(AddressOf Object_Click)
        AddHandler MyObject.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
        AddHandler MyObject.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
        MyObject.Name = sKey
        MyObject.Width = sPairs(1)
        MyObject.Height = sPairs(2)
        MyObject.Left = sPairs(3)
        MyObject.Top = sPairs(4)
        MyObject.ForeColor = System.Drawing.Color.FromName(sPairs(7))
        ' Font family name and point size come from fields 8 and 9, as written from Font.Name and
        ' Font.Size in FormClosing.
        Dim MyFont As New Font(sPairs(8), sPairs(9))
        MyObject.Font = MyFont
        MyObject.Cursor = Cursors.Hand
        DesignBox.Controls.Add(MyObject)
        CurrentObject = MyObject
    End Sub
    ''' <summary>
    ''' Fills every input control with the cells of grid row MyIndex. It does nothing for an index
    ''' outside the grid, for a row whose text is "Totals" or for a checked row.
    ''' </summary>
    Private Sub LoadData(ByVal MyIndex As Integer)
        If MyIndex < 0 Or MyIndex >= MainFrm.Grid1.Items.Count Then Return
        If MainFrm.Grid1.Items.Item(MyIndex).Text = "Totals" Or MainFrm.Grid1.Items.Item(MyIndex).Checked Then Return
        Dim MyRow As ListViewItem = MainFrm.Grid1.Items.Item(MyIndex)
        ' Requires at least two rows, a record plus the Totals row. The index test repeats the one
        ' at the top.
        If MainFrm.Grid1.Items.Count > 1 And MyIndex <= MainFrm.Grid1.Items.Count - 1 Then
            For Each obj In DesignBox.Controls
                ' Field pictures are cleared and refilled, while clip art keeps the image it
                ' loaded.
                If obj.GetType.ToString.Contains("Picture") And obj.Tag <> "Clip" Then
                    obj.Image = Nothing
                    ' Update and Add store the picture's Text, so it holds the shown record's cell.
                    obj.Text = MyRow.SubItems.Item(MainFrm.Grid1.Columns.Item(obj.Name).Index).Text
                    ' In VB a string compared with Nothing is compared with "", so an empty cell
                    ' skips the extract and leaves the picture blank.
                    If MyRow.SubItems.Item(MainFrm.Grid1.Columns.Item(obj.Name).Index).Text <> Nothing Then
                        MainFrm.ExtractArchive("/" & MyRow.SubItems.Item(MainFrm.Grid1.Columns.Item(obj.Name).Index).Text)
                        ' Image files are opened by the platform's own path rules, so the path is built
                        ' with the platform's separator.
                        obj.Load(IO.Path.Combine(Application.StartupPath, MyRow.SubItems.Item(MainFrm.Grid1.Columns.Item(obj.Name).Index).Text))
                    End If
                ElseIf obj.GetType.ToString.Contains("Text") Or obj.GetType.ToString.Contains("ComboBox") Then
                    ' Text boxes and the combo boxes of List columns show the record's cell.
                    obj.Text = MyRow.SubItems.Item(MainFrm.Grid1.Columns.Item(obj.Name).Index).Text
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the saved layout from scratch, so a control deleted in design mode drops out of it.
    ''' Ruler labels live in PictureBox1 and PictureBox2 and are not included. The field order
    ''' matches what LayoutFrm_Load splits.
    ''' </summary>
    Private Sub LayoutFrm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Save Layout Design
        MainFrm.LayoutElements.Clear()
        For Each obj As Control In DesignBox.Controls
            MainFrm.LayoutElements.Add(obj.Name, obj.GetType.ToString & "|" & obj.Width & "|" & obj.Height & "|" & obj.Left & "|" & obj.Top & "|" & obj.Text & "|" & obj.Tag & "|" & obj.ForeColor.Name & "|" & obj.Font.Name & "|" & obj.Font.Size)
        Next
    End Sub

    ''' <summary>
    ''' Pressing the corner handle starts a resize of the selected control that lasts until
    ''' tHandle_MouseUp clears the flag during the loop's DoEvents.
    ''' </summary>
    Private Sub tHandle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tHandle.MouseDown
        bMouseDown = True
        ControlResize(CurrentObject)

    End Sub

    Private Sub tHandle_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tHandle.MouseUp
        bMouseDown = False
    End Sub

    ''' <summary>
    ''' Moves theControl with the cursor until mouse up, keeping the grab offset, and keeps the four
    ''' guide lines on its edges. The corner handle is hidden while moving and reshown by
    ''' Object_MouseUp through HandlesMove. Nothing moves on a locked form.
    ''' </summary>
    Public Sub dragControl(ByVal theControl As Control)
        If LockButton.Checked Then Exit Sub
        tHandle.Visible = False
        Dim aCurPos As POINTAPI
        hIndicator2.Visible = True
        vIndicator2.Visible = True
        While bMouseDown
            aCurPos.X = DesignBox.PointToClient(Windows.Forms.Cursor.Position).X
            aCurPos.Y = DesignBox.PointToClient(Windows.Forms.Cursor.Position).Y
            ' hIndicator and hIndicator2 mark the left and right edges, and vIndicator and
            ' vIndicator2 mark the top and bottom. The x values add the tool strip width to
            ' convert from DesignBox to form positions.
            hIndicator.Left = theControl.Left + ToolStrip1.Width
            hIndicator.Height = DesignBox.Height
            hIndicator2.Left = theControl.Left + theControl.Width + ToolStrip1.Width
            hIndicator2.Height = DesignBox.Height
            vIndicator.Top = theControl.Top
            vIndicator.Width = DesignBox.Width
            vIndicator2.Top = theControl.Top + theControl.Height
            vIndicator2.Width = DesignBox.Width
            If Snap.Checked Then
                ' Math.Round rounds halves to even. For cursor x 137 with XOffset 12, 125 / 10 =
                ' 12.5 rounds to 12, giving 120, while 135 / 10 = 13.5 rounds to 14, giving 140.
                theControl.Left = Math.Round((aCurPos.X - XOffset) / GridSize) * GridSize
                theControl.Top = Math.Round((aCurPos.Y - YOffset) / GridSize) * GridSize
            Else
                theControl.Left = aCurPos.X - XOffset
                theControl.Top = aCurPos.Y - YOffset
            End If
            Application.DoEvents()
        End While
        ' After release, the first guides shrink back to 16-pixel markers and the second pair is
        ' hidden.
        hIndicator.Height = 16
        vIndicator.Width = 16
        hIndicator2.Visible = False
        vIndicator2.Visible = False

    End Sub
    ''' <summary>
    ''' Puts the resize handle on the control's bottom-right corner. DesignBox's own offset is added
    ''' because the handle is positioned in form coordinates.
    ''' </summary>
    Private Sub HandlesMove(ByVal Control As Control)
        If LockButton.Checked Then Exit Sub
        tHandle.Left = DesignBox.Left + Control.Left + Control.Width
        tHandle.Top = DesignBox.Top + Control.Top + Control.Height
        tHandle.BringToFront()
        tHandle.Visible = True
    End Sub

    ''' <summary>
    ''' Sizes theControl so its bottom-right corner follows the cursor, with the top-left corner
    ''' fixed, until mouse up. Size changes only while the cursor is right of and below the top-left
    ''' corner, so width and height stay positive.
    ''' </summary>
    Public Sub ControlResize(ByVal theControl As Control)
        hIndicator2.Visible = True
        vIndicator2.Visible = True
        While bMouseDown
            Dim aCurPos As POINTAPI
            aCurPos.X = DesignBox.PointToClient(Windows.Forms.Cursor.Position).X
            aCurPos.Y = DesignBox.PointToClient(Windows.Forms.Cursor.Position).Y
            If aCurPos.X > theControl.Left And aCurPos.Y > theControl.Top Then
                If Snap.Checked Then
                    ' With Left 40 and cursor x 187, 147 / 10 = 14.7 rounds to 15, giving a width
                    ' of 150.
                    theControl.Width = Math.Round((aCurPos.X - theControl.Left) / GridSize) * GridSize
                    If theControl.Tag <> "Line" Then theControl.Height = Math.Round((aCurPos.Y - theControl.Top) / GridSize) * GridSize
                Else
                    theControl.Width = aCurPos.X - theControl.Left
                    If theControl.Tag <> "Line" Then theControl.Height = aCurPos.Y - theControl.Top
                End If

            End If
            ' Keeps the handle at the new corner on each pass.
            HandlesMove(theControl)
            hIndicator2.Left = theControl.Left + theControl.Width + ToolStrip1.Width
            hIndicator2.Height = DesignBox.Height
            vIndicator2.Top = theControl.Top + theControl.Height
            vIndicator2.Width = DesignBox.Width
            Application.DoEvents()
        End While
        hIndicator2.Visible = False
        vIndicator2.Visible = False
    End Sub

    ''' <summary>
    ''' InputBox returns "" on Cancel, so cancelling empties the caption.
    ''' </summary>
    Private Sub Label_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        CurrentObject = CType(sender, Control)
        CurrentObject.Text = InputBox("Enter Label Text")
        HandlesMove(CurrentObject)
    End Sub

    ''' <summary>
    ''' Selects the control, records where it was grabbed and runs the drag loop inside this handler
    ''' until Object_MouseUp clears the flag.
    ''' </summary>
    Private Sub Object_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        CurrentObject = CType(sender, Control)
        XOffset = CurrentObject.PointToClient(Windows.Forms.Cursor.Position).X
        YOffset = CurrentObject.PointToClient(Windows.Forms.Cursor.Position).Y
        bMouseDown = True
        dragControl(CurrentObject)
    End Sub

    Private Sub Object_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        bMouseDown = False
        HandlesMove(CurrentObject)
    End Sub

    ''' <summary>
    ''' Lets the user pick an image, shows it and copies it into the startup folder under the
    ''' picture's name. Clip art is archived under that name. A field picture's copy is renamed to a
    ''' random number that is archived and kept in Text, which the add and update buttons store as
    ''' the cell value LoadData later extracts.
    ''' </summary>
    Private Sub ClipArt_MouseDBLClick(ByVal PicBox As PictureBox, ByVal e As EventArgs)
        ' The dialog keeps the last name picked, so a cancel is seen only once the name is cleared.
        OFD.FileName = ""
        OFD.ShowDialog()
        If OFD.FileName = "" Then Exit Sub
        PicBox.Load(OFD.FileName)
        FileCopy(OFD.FileName, Application.StartupPath & "\" & PicBox.Name)
        If PicBox.Tag = "Clip" Then
            MainFrm.AddFileToZip(Application.StartupPath & "\" & PicBox.Name, "")
        Else
            Dim nRand As Integer
            Randomize()
            ' Rnd is below 1, so this gives 1 to 10000. Trim removes the leading space Str puts
            ' before a positive number.
            nRand = Int((10000 * Rnd()) + 1)
            ' Any earlier file with the same number is deleted so the rename does not collide with
            ' it.
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & Trim(Str(nRand))) Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\" & Trim(Str(nRand)))
            End If
            Rename(Application.StartupPath & "\" & PicBox.Name, Application.StartupPath & "\" & Trim(Str(nRand)))
            MainFrm.AddFileToZip(Application.StartupPath & "\" & Trim(Str(nRand)), "")
            PicBox.Text = Trim(Str(nRand))
        End If
    End Sub
    ''' <summary>
    ''' Adds an empty gray picture area wired for selection, dragging and image picking. A field
    ''' picture is named after its column so LoadData finds its cell. Clip art gets the Clip tag and
    ''' a random numeric name, which is also the file name it is archived under.
    ''' </summary>
    Private Sub CreateImageArea(ByVal sField As String, ByVal bClip As Boolean)
        Dim MyArea As New PictureBox
        AddHandler MyArea.DoubleClick, AddressOf ClipArt_MouseDBLClick
        AddHandler MyArea.Click, New EventHandler(AddressOf Object_Click)
        AddHandler MyArea.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
        AddHandler MyArea.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
        If bClip Then
            MyArea.Tag = "Clip"
            Randomize()
            MyArea.Name = CInt(Int((10000 * Rnd()) + 1))
        Else
            MyArea.Name = sField
        End If
        MyArea.Cursor = Cursors.Hand
        MyArea.BackColor = Color.Gray
        DesignBox.Controls.Add(MyArea)
        CurrentObject = MyArea
    End Sub
    ''' <summary>
    ''' Adds an input control for the clicked column unless a control of that name already exists. A
    ''' Picture column gets an image area. A column with entry options gets a combo box only if its
    ''' options contain "LIST", otherwise nothing. Any other column gets a text box.
    ''' </summary>
    Private Sub EditStrip_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles EditStrip.DropDownItemClicked
        If DesignBox.Controls.ContainsKey(e.ClickedItem.Text) Then Exit Sub
        If MainFrm.Grid1.Columns.Item(e.ClickedItem.Text).Tag = "Picture" Then
            CreateImageArea(e.ClickedItem.Text, False)
            Exit Sub
        End If
        If MainFrm.EntryOptions.ContainsKey(e.ClickedItem.Text) Then
            If MainFrm.EntryOptions.Item(e.ClickedItem.Text).ToString.Contains("LIST") Then
                Dim cbx As New ComboBox
                cbx.Tag = MainFrm.Grid1.Columns.Item(e.ClickedItem.Text).Tag
                cbx.Name = e.ClickedItem.Text
                cbx.Text = e.ClickedItem.Text
                ' Height is set here because SetDefaultAttributes sets only width and position,
                ' placing every new control at 150 wide at 125,125.
                cbx.Height = 17
                Dim sLine() = Split(MainFrm.EntryOptions.Item(e.ClickedItem.Text), "|")
                For n = 2 To UBound(sLine)
                    cbx.Items.Add(sLine(n))
                Next
                SetDefaultAttributes(cbx, cbx.Name)
            End If
            Exit Sub
        End If
        Dim MyText As New TextBox
        AddHandler MyText.LostFocus, New EventHandler(AddressOf Text_LostFocus)
        AddHandler MyText.TextChanged, New EventHandler(AddressOf Object_TextChange)
        MyText.Tag = MainFrm.Grid1.Columns.Item(e.ClickedItem.Text).Tag
        MyText.Name = e.ClickedItem.Text
        MyText.Multiline = True
        MyText.AcceptsReturn = True
        MyText.WordWrap = True
        ' Read-only while designing. LockMode_CheckStateChanged sets ReadOnly to the opposite of
        ' the lock state, so the box becomes editable when the form is locked.
        MyText.ReadOnly = True
        MyText.Text = e.ClickedItem.Text
        MyText.Height = 17
        SetDefaultAttributes(MyText, MyText.Name)

    End Sub

    ''' <summary>
    ''' The guides track the cursor only right of the tool strip's width and below the ruler's
    ''' height.
    ''' </summary>
    Private Sub DesignBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DesignBox.MouseMove
        If DesignBox.PointToClient(Windows.Forms.Cursor.Position).X >= ToolStrip1.Width Then
            ' The indicator is on the form, so the tool strip's width is added, as in dragControl.
            hIndicator.Left = DesignBox.PointToClient(Windows.Forms.Cursor.Position).X + ToolStrip1.Width
        End If
        If DesignBox.PointToClient(Windows.Forms.Cursor.Position).Y >= PictureBox1.Height Then
            vIndicator.Top = DesignBox.PointToClient(Windows.Forms.Cursor.Position).Y
        End If
    End Sub

    Private Sub AddGraphic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddGraphic.Click
        CreateImageArea("", True)
    End Sub

    ''' <summary>
    ''' Appends a grid row keyed by the incremented MainFrm.sIndexKey and fills each cell from the
    ''' control named after that column. A column with no control gets "", because the missing
    ''' control comes back as Nothing and reading its Text throws.
    ''' </summary>
    Private Sub AddRecordBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddRecordBtn.Click
        'Update grid
        MainFrm.bCalcErrors = False
        Dim MyItem As New ListViewItem
        MainFrm.sIndexKey += 1
        MyItem.Text = MainFrm.sIndexKey
        MainFrm.Grid1.Items.Add(MyItem)
        For Each Obj As ColumnHeader In MainFrm.Grid1.Columns
            If Obj.Index <> 0 Then
                Try
                    MyItem.SubItems.Add(DesignBox.Controls.Item(Obj.Text).Text)
                Catch
                    MyItem.SubItems.Add("")
                End Try

            End If
        Next
        ' bCalcErrors was reset above, so the message reflects only this row's calculation.
        MainFrm.CalculateRow(MyItem)
        If MainFrm.bCalcErrors Then MsgBox("Row did not calculate. It has been highlighted.", vbExclamation + vbOKOnly)
        MainFrm.UpdateTotals(MainFrm.Grid1, MyItem, True)
        MainFrm.MoveTotals(MainFrm.Grid1)

        MainFrm.HighlightRowValues(MyItem)
        MainFrm.UpdatePanels(1)
    End Sub

    Private Sub UpdateRecordBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateRecordBtn.Click
        MainFrm.bCalcErrors = False
        ' Works on CurrentIndex as it stands and leaves the Totals row untouched.
        Dim MyRow As ListViewItem = MainFrm.Grid1.Items.Item(CurrentIndex)
        If MyRow.Text = "Totals" Then Exit Sub
        'Update totals
        MainFrm.UpdateTotals(MainFrm.Grid1, MyRow, False)
        For Each COl As ColumnHeader In MainFrm.Grid1.Columns
            If COl.Index <> 0 Then
                Try
                    ' For Number and Money columns an empty control stores "0"; other columns copy
                    ' the text as is. If a column has no control, the exception is swallowed and
                    ' the cell keeps its old value.
                    If COl.Tag = "Number" Or COl.Tag = "Money" Then
                        If DesignBox.Controls.Item(COl.Text).Text = Nothing Then
                            MyRow.SubItems(COl.Index).Text = "0"
                        Else
                            MyRow.SubItems(COl.Index).Text = DesignBox.Controls.Item(COl.Text).Text
                        End If
                    Else
                        MyRow.SubItems(COl.Index).Text = DesignBox.Controls.Item(COl.Text).Text
                    End If
                Catch
                End Try
            End If
        Next
        MainFrm.CalculateRow(MyRow)
        If MainFrm.bCalcErrors Then MsgBox("Updated row did not calculate. It has been highlighted red.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)

        MainFrm.UpdateTotals(MainFrm.Grid1, MyRow, True)
        MainFrm.MoveTotals(MainFrm.Grid1)
        MainFrm.UpdatePanels(1)
    End Sub

    ''' <summary>
    ''' Empties text boxes and field pictures. Combo boxes and labels keep their text.
    ''' </summary>
    Private Sub Clear_Btn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearBtn.Click
        For Each ob As Control In DesignBox.Controls
            If ob.GetType.ToString.Contains("TextBox") Then ob.Text = ""
            ' A field picture is loaded into Image and its file name kept in Text; clip art stays.
            If ob.GetType.ToString.Contains("Picture") And ob.Tag <> "Clip" Then CType(ob, PictureBox).Image = Nothing : ob.Text = ""
        Next
    End Sub

    Private Sub Delete_Button(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteObjectBtn.Click
        ' In design mode (unlocked) Delete removes the selected element; on a locked form, the record.
        If Not LockButton.Checked Then
            DesignBox.Controls.Remove(CurrentObject)
            tHandle.Visible = False
        Else
            ' The Totals row, where the index is left after the last record is deleted, stays.
            If MainFrm.Grid1.Items.Item(CurrentIndex).Text = "Totals" Then Exit Sub
            ' The row's values are taken out of the totals before the row is removed.
            MainFrm.UpdateTotals(MainFrm.Grid1, MainFrm.Grid1.Items.Item(CurrentIndex), False)
            MainFrm.Grid1.Items.Remove(MainFrm.Grid1.Items.Item(CurrentIndex))
            MainFrm.UpdatePanels(1)
        End If
    End Sub

    ''' <summary>
    ''' Unless MainFrm.LockPass is set, toggling the lock resets each text box to its column name
    ''' and makes it editable only while locked. Locking also clears the background image and
    ''' inputs, then reloads the current record. The handle shows only while unlocked.
    ''' </summary>
    Private Sub LockMode_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LockButton.CheckStateChanged
        If MainFrm.LockPass <> "" Then Exit Sub
        For Each obj In DesignBox.Controls
            If obj.GetType.ToString.Contains("Text") Then
                CType(obj, TextBox).Text = CType(obj, TextBox).Name
                CType(obj, TextBox).ReadOnly = Not LockButton.Checked
            End If
        Next
        If LockButton.Checked Then
            DesignBox.BackgroundImage = Nothing
            ' Called directly with this event's arguments, which it does not use.
            Clear_Btn(sender, e)
            LoadData(CurrentIndex)
        End If
        tHandle.Visible = Not LockButton.Checked
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        ' The PowerPacks PrintForm captures the form's client area and sends it to the printer.
        Dim PF As New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
        PF.PrintAction = Drawing.Printing.PrintAction.PrintToPrinter
        PF.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.ClientAreaOnly)
    End Sub

    Private Sub PrintPrevewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPrevewToolStripMenuItem.Click
        Dim PF As New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
        PF.PrintAction = Drawing.Printing.PrintAction.PrintToPreview
        ' For the preview, the form is hidden, both strips are removed and DesignBox is moved to
        ' the left edge so the capture shows only the design. The 103 restores its place beside
        ' the tool strip.
        Me.Hide()
        ToolStrip1.Visible = False
        StatusStrip1.Visible = False
        DesignBox.Left = 0
        PF.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.ClientAreaOnly)
        ToolStrip1.Visible = True
        StatusStrip1.Visible = True
        DesignBox.Left = 103
        Me.Show()
    End Sub

    ''' <summary>
    ''' Every change in a Date-tagged text box is passed to MainFrm.DateFormatter.
    ''' </summary>
    Private Sub Object_TextChange(ByVal MyText As TextBox, ByVal e As System.EventArgs)
        If MyText.Tag = "Date" Then MainFrm.DateFormatter(MyText)
    End Sub

    Private Sub Object_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CurrentObject = CType(sender, Control)
        HandlesMove(CurrentObject)
    End Sub

    ''' <summary>
    ''' Keeps the top ruler as wide as the design box and the side ruler as tall, less 15 pixels and
    ''' the status strip.
    ''' </summary>
    Private Sub LayoutFrm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        PictureBox1.Width = DesignBox.Width
        PictureBox2.Height = DesignBox.Height - 15 - StatusStrip1.Height
    End Sub

    ''' <summary>
    ''' The button's Text selects the move. The highest record index is Count - 2, leaving out the
    ''' last row. With 5 rows, Last goes to 3, and Next from 3 is clamped back to 3. With one row or
    ''' none, nothing happens.
    ''' </summary>
    Private Sub NavButtons(ByVal sender As ToolStripButton, ByVal e As EventArgs) Handles homeBtn.Click, backBtn.Click, nextBtn.Click, lastBtn.Click
        If MainFrm.Grid1.Items.Count <= 1 Then Exit Sub
        If sender.Text = "First" Then CurrentIndex = 0
        If sender.Text = "Back" Then CurrentIndex -= 1
        If sender.Text = "Next" Then CurrentIndex += 1
        If sender.Text = "Last" Then CurrentIndex = MainFrm.Grid1.Items.Count - 2
        ' Back stops at the first record and Next at the last, before the Totals row.
        If CurrentIndex < 0 Then CurrentIndex = 0
        If CurrentIndex > MainFrm.Grid1.Items.Count - 2 Then CurrentIndex = MainFrm.Grid1.Items.Count - 2
        LoadData(CurrentIndex)
    End Sub

    ''' <summary>
    ''' Gives a new control the shared handlers, width 150, position 125,125 and, if no name is
    ''' passed, a random name from 1 to 10000. A label added while a text box is selected is
    ''' left-aligned with it and placed just above it. The control is then selected and raised.
    ''' </summary>
    Private Sub SetDefaultAttributes(ByVal MyControl As Control, Optional ByVal sName As String = Nothing)
        AddHandler MyControl.Click, New EventHandler(AddressOf Object_Click)
        AddHandler MyControl.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
        AddHandler MyControl.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
        MyControl.Width = 150
        MyControl.Left = 125
        MyControl.Top = 125
        MyControl.Cursor = Cursors.Hand
        Randomize()
        ' Comparing a string with Nothing is also true for "", so an empty name is replaced as
        ' well.
        If sName = Nothing Then MyControl.Name = CInt(Int((10000 * Rnd()) + 1))
        DesignBox.Controls.Add(MyControl)
        If MyControl.GetType.ToString.Contains("Label") And CurrentObject.GetType.ToString.Contains("Text") Then
            MyControl.Left = CurrentObject.Left
            MyControl.Top = CurrentObject.Top - MyControl.Height
        End If
        CurrentObject = MyControl
        CurrentObject.BringToFront()
    End Sub
    Private Sub LineBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LineBtn.Click
        Dim MyLine As New GroupBox
        MyLine.BackColor = Color.Black
        ' Height 2 is the value LayoutFrm_Load tests to restore a line.
        MyLine.Height = 2
        MyLine.Tag = "Line"
        SetDefaultAttributes(MyLine)
    End Sub

    Private Sub BoxBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BoxBtn.Click
        Dim MyBox As New GroupBox
        MyBox.Height = 100
        SetDefaultAttributes(MyBox)
    End Sub
    Private Sub AddLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddLabel.Click
        Dim MyLabel As New Label
        AddHandler MyLabel.DoubleClick, New EventHandler(AddressOf Label_MouseDoubleClick)
        ' One line of its font high: Mono draws no text in a label lower than that.
        MyLabel.Height = MyLabel.PreferredHeight
        MyLabel.Text = "Double click to set caption"
        ' With a text box selected, the caption defaults to its name, which is its column's
        ' header.
        If CurrentObject.GetType.ToString.Contains("Text") Then MyLabel.Text = CurrentObject.Name
        SetDefaultAttributes(MyLabel)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        CurrentObject.BringToFront()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        CurrentObject.SendToBack()
    End Sub

    Private Sub LayoutFrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The arrow keys move the selected control by 10 px with snap on, the same step as
        ' drag snapping, or by 1 px with snap off. KeyPreview lets the form see these keys first.
        ' On a locked form the keys are left to the box being typed in.
        If LockButton.Checked Then Exit Sub
        Select Case e.KeyValue
            Case Keys.Down
                If Snap.Checked Then
                    CurrentObject.Top = CurrentObject.Top + GridSize
                Else
                    CurrentObject.Top = CurrentObject.Top + 1
                End If
            Case Keys.Up
                If Snap.Checked Then
                    CurrentObject.Top = CurrentObject.Top - GridSize
                Else
                    CurrentObject.Top = CurrentObject.Top - 1
                End If
            Case Keys.Left
                If Snap.Checked Then
                    CurrentObject.Left = CurrentObject.Left - GridSize
                Else
                    CurrentObject.Left = CurrentObject.Left - 1
                End If
            Case Keys.Right
                If Snap.Checked Then
                    CurrentObject.Left = CurrentObject.Left + GridSize
                Else
                    CurrentObject.Left = CurrentObject.Left + 1
                End If
        End Select
        ' Delete also removes the selected control. The handle is hidden after any key because a
        ' move leaves it off the corner.
        If e.KeyCode = Keys.Delete Then DesignBox.Controls.Remove(CurrentObject)
        tHandle.Visible = False
    End Sub

    ''' <summary>
    ''' The dialog opens on the selected control's font and colour, which change only on OK.
    ''' FormClosing saves them as ForeColor.Name, Font.Name and Font.Size.
    ''' </summary>
    Private Sub Font_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontBtn.Click
        FontDialog1.ShowColor = True
        FontDialog1.Color = CurrentObject.ForeColor
        FontDialog1.Font = CurrentObject.Font
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            CurrentObject.Font = FontDialog1.Font
            CurrentObject.ForeColor = FontDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' On a locked form, leaving a text box passes it to MainFrm.FormatMoney.
    ''' </summary>
    Private Sub Text_LostFocus(ByVal sender As TextBox, ByVal e As EventArgs)
        If LockButton.Checked Then MainFrm.FormatMoney(sender)
    End Sub
    ''' <summary>
    ''' Cursor coordinates for the drag and resize loops, filled from DesignBox.PointToClient.
    ''' </summary>
    Public Structure POINTAPI
        Dim X As Long
        Dim Y As Long
    End Structure

End Class
