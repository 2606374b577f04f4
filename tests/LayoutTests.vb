''' <summary>
''' Tests the Form View designer, LayoutFrm. A handler switches the form to design mode, places one
''' element per column from EditStrip, adds a label, line, box and graphic, moves and restacks
''' elements, and then switches back to enter, navigate, update and delete records. Each element is
''' a control in DesignBox named after its column, which is how Element finds it. Saving and
''' reopening the database checks that the placements held in LayoutElements come back.
''' </summary>
Public Class LayoutTests

    Private Shared Function Element(ByVal layout As LayoutFrm, ByVal sName As String) As Control
        Return layout.DesignBox.Controls(sName)
    End Function

    <Fact>
    Public Sub FormViewPlacesElementsEntersRecordsAndKeepsItsLayoutInTheFile()
        Dim sFile As String = NewDatabase("layout.vdc", "Name:Text", "Qty:Number", "Kind:Text", "Photo:Picture")
        Run(Sub() Main.EntryOptions.Add("Kind", "Kind|LIST|Fruit|Nut"))
        AddRecords({"Apple", "2", "Fruit", ""})
        Dim sPicture As String = NewPath("photo.dib")
        Using image As New Bitmap(8, 8)
            image.Save(sPicture, Imaging.ImageFormat.Bmp)
        End Using

        Run(Sub() Main.ToolStripButton4.PerformClick(),
            Sub(dialog)
                Dim layout As LayoutFrm = dialog
                ' The form opens locked, so this first click unlocks it for design.
                layout.LockButton.PerformClick()
                For Each item As ToolStripItem In layout.EditStrip.DropDownItems.Cast(Of ToolStripItem).ToArray()
                    item.PerformClick()
                Next
                Assert.IsType(Of ComboBox)(Element(layout, "Kind"))
                Assert.Equal({"Fruit", "Nut"}, CType(Element(layout, "Kind"), ComboBox).Items.Cast(Of String))
                layout.AddLabel.PerformClick()
                Assert.True(DrawsText(layout.DesignBox.Controls.OfType(Of Label).Single()))
                layout.LineBtn.PerformClick()
                layout.BoxBtn.PerformClick()
                layout.AddGraphic.PerformClick()
                ' Four column elements, plus the label, line, box and graphic, make eight
                ' controls.
                Assert.Equal(8, layout.DesignBox.Controls.Count)

                Raise(Element(layout, "Name"), "OnClick", EventArgs.Empty)
                ' With Name selected by the click, the Down key moves it on the design surface.
                Raise(layout, "OnKeyDown", New KeyEventArgs(Keys.Down))
                Assert.Equal(135, Element(layout, "Name").Top)
                layout.ToolStripButton2.PerformClick()
                ' ToolStripButton2 sends Name to the last child index, which is the back of the
                ' z-order. ToolStripButton1 brings it to index 0, the front.
                Assert.Equal(layout.DesignBox.Controls.Count - 1, layout.DesignBox.Controls.GetChildIndex(Element(layout, "Name")))
                layout.ToolStripButton1.PerformClick()
                Assert.Equal(0, layout.DesignBox.Controls.GetChildIndex(Element(layout, "Name")))

                layout.LockButton.PerformClick()
                ' Locking again fills the elements from the current record, Apple.
                Assert.Equal("Apple", Element(layout, "Name").Text)
                ' On the locked form the arrow keys are the text box's, and move nothing.
                Raise(layout, "OnKeyDown", New KeyEventArgs(Keys.Down))
                Assert.Equal(135, Element(layout, "Name").Top)
                Element(layout, "Name").Text = "Pear"
                Element(layout, "Qty").Text = ""
                Element(layout, "Kind").Text = "Nut"
                ' The double click opens the picture dialog, answered by Type(sPicture).
                Raise(Element(layout, "Photo"), "OnDoubleClick", EventArgs.Empty)
                ' AddRecord adds Pear with an empty Qty and the picture. Next then moves to the
                ' record just added.
                layout.AddRecordBtn.PerformClick()
                layout.nextBtn.PerformClick()
                ' Next on the last record stays on it, short of the Totals row.
                layout.nextBtn.PerformClick()
                Assert.Equal("Pear", Element(layout, "Name").Text)
                Assert.NotNull(CType(Element(layout, "Photo"), PictureBox).Image)
                Element(layout, "Qty").Text = "5"
                ' Update writes the 5 into Pear's record.
                layout.UpdateRecordBtn.PerformClick()
                layout.homeBtn.PerformClick()
                Assert.Equal("Apple", Element(layout, "Name").Text)
                Assert.Equal("Fruit", Element(layout, "Kind").Text)
                ' With Apple on screen, this deletes Apple's record, so only Pear is left in the
                ' grid.
                layout.DeleteObjectBtn.PerformClick()
                layout.Close()
            End Sub, Type(sPicture))
        ' The trailing all-digit Photo field is blanked, so the stored picture value is not
        ' compared.
        Assert.Equal({"2|Pear|5|Nut|", "Totals||5||"}, Rows().Select(Function(row) System.Text.RegularExpressions.Regex.Replace(row, "\|\d+$", "|")))

        Run(Sub() Main.SaveToolStripButton.PerformClick())
        Run(Sub() Main.OpenToolStripButton.PerformClick(), Type(sFile))
        ' Saving and reopening keeps all eight layout entries.
        Assert.Equal(8, Main.LayoutElements.Count)
        Run(Sub() Main.ToolStripButton4.PerformClick(),
            Sub(dialog)
                Dim layout As LayoutFrm = dialog
                Assert.Equal(8, layout.DesignBox.Controls.Count)
                Assert.Equal(135, Element(layout, "Name").Top)
                Assert.Equal("Pear", Element(layout, "Name").Text)
                ' The line and the box are both GroupBox controls.
                Assert.Equal(2, layout.DesignBox.Controls.OfType(Of GroupBox).Count)
                layout.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdateRecordStoresThePictureOfTheRecordOnScreen()
        NewDatabase("formpicture.vdc", "Name:Text", "Photo:Picture")
        AddRecords({"Bob", ""}, {"Carol", ""})
        Dim sPicture As String = NewPath("bob.dib")
        Using image As New Bitmap(8, 8)
            image.Save(sPicture, Imaging.ImageFormat.Bmp)
        End Using
        Run(Sub() Main.ToolStripButton4.PerformClick(),
            Sub(dialog)
                Dim layout As LayoutFrm = dialog
                layout.LockButton.PerformClick()
                For Each item As ToolStripItem In layout.EditStrip.DropDownItems.Cast(Of ToolStripItem).ToArray()
                    item.PerformClick()
                Next
                layout.LockButton.PerformClick()
                ' Bob's record gets the picture on Update. Next then moves to Carol.
                Raise(Element(layout, "Photo"), "OnDoubleClick", EventArgs.Empty)
                layout.UpdateRecordBtn.PerformClick()
                layout.nextBtn.PerformClick()
                ' A cancelled picture dialog attaches nothing.
                Raise(Element(layout, "Photo"), "OnDoubleClick", EventArgs.Empty)
                Element(layout, "Name").Text = "Caroline"
                layout.UpdateRecordBtn.PerformClick()
                layout.Close()
            End Sub, Type(sPicture), Reply(DialogResult.Cancel))
        ' Bob's picture value is kept so that the next Form View can be checked against it.
        Dim sBobPicture As String = Main.Grid1.Items(0).SubItems(2).Text
        Assert.NotEqual("", sBobPicture)
        Assert.Equal("2|Caroline|", Rows()(1))

        ' A Form View opened afresh keeps the shown record's picture on Update.
        Run(Sub() Main.ToolStripButton4.PerformClick(),
            Sub(dialog)
                Dim layout As LayoutFrm = dialog
                Element(layout, "Name").Text = "Robert"
                layout.UpdateRecordBtn.PerformClick()
                layout.Close()
            End Sub)
        ' Updating only the name in a Form View opened afresh keeps the stored picture value.
        Assert.Equal("1|Robert|" & sBobPicture, Rows()(0))
    End Sub

End Class
