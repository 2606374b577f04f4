''' <summary>
''' Checks start-up behaviour. A dialog opened from the running window writes back into the same
''' MainFrm that Ui.Main returns. Started on its own under mono, the built program opens a database
''' path given on its command line, as its new data.psc shows.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainRunsTheWindowThatTheOtherFormsActOn()
        ' Spreadsheet Printing Options writes its title into MainFrm through the default instance.
        Run(Sub()
                Main.ReportTitle = "Before"
                ' Enabled explicitly, because this test opens no database first.
                Main.SpreadToolStripMenuItem.Enabled = True
                Main.SpreadToolStripMenuItem.PerformClick()
            End Sub,
            Sub(dialog)
                Dim options As PrintOptions = dialog
                Assert.Equal("Before", options.TitleBox.Text)
                options.TitleBox.Text = "Stock List"
                options.OK_Button.PerformClick()
            End Sub)
        Assert.Equal("Stock List", Main.ReportTitle)
    End Sub

    <Fact>
    Public Sub TheProgramOpensTheFileGivenOnItsCommandLine()
        Dim sFile As String = NewDatabase("command line.vdc", "Name:Text")
        AddRecords({"Apple"})
        Run(Sub() Main.SaveToolStripButton.PerformClick())

        ' Opening a database extracts its data.psc beside the program.
        Dim sProgram As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VisualDatabaseCreator.exe")
        Dim sData As String = IO.Path.Combine(IO.Path.GetDirectoryName(sProgram), "data.psc")
        ' With the old file deleted, its reappearance shows that this run opened the database.
        IO.File.Delete(sData)
        Using program As Process = Process.Start(New ProcessStartInfo("mono", """" & sProgram & """ """ & sFile & """") With {.UseShellExecute = False})
            Dim waitUntil As Date = Now.AddSeconds(30)
            Do Until IO.File.Exists(sData) OrElse Now > waitUntil
                Threading.Thread.Sleep(200)
            Loop
            Threading.Thread.Sleep(500)
            ' The program is killed after data.psc appears or 30 s pass, so no window outlives the
            ' test.
            If Not program.HasExited Then program.Kill()
        End Using
        Assert.Contains("""<Grid1Data>"",""1"",""Apple""", IO.File.ReadAllText(sData))
    End Sub

End Class
