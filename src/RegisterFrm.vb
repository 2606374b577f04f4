''' <summary>
''' Registration dialog: OK and Cancel close it with the matching result, and the license button
''' reads a ten-character number from the middle of a chosen .lic file. If that number matches the
''' typed registration number, it is saved to settings and the file is copied beside the
''' application.
''' </summary>
Public Class RegisterFrm

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim lul As Integer
        CD.FileName = ""
        CD.Title = "Select License File"
        CD.Filter = "VDC License (*.lic)|*.lic"
        CD.ShowDialog()
        ' FileName was cleared above, so it is still empty here when the user cancels the dialog.
        If CD.FileName = "" Then
            Exit Sub
        End If
        FileOpen(10, CD.FileName, OpenMode.Input)
        ' Reading starts at half the file length, so a 40-byte file is read from byte 20 through
        ' byte 29.
        Seek(10, LOF(10) / 2) 'READ NUMBER
        lul = InputString(10, 10)
        FileClose(10)
        ' lul is an Integer, so the typed text is compared as a number.
        If lul = Trim(Text1.Text) Then
            MsgBox("License installed successfully.  Software is now registered.  Please restart the application if necessary.", vbInformation + vbOKOnly, My.Application.Info.Title)
            My.Settings.RegKey = lul
            ' The license is stored under a fixed name in the application folder.
            FileCopy(CD.FileName, My.Application.Info.DirectoryPath + "\vdclicense.lic")
        Else
            MsgBox("Either your registration number or your license file is invalid." & vbCrLf & "Please email help@vendor.example for assistance.", vbInformation)
            Exit Sub
        End If
        Me.Close()
    End Sub
End Class
