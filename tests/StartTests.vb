Public Class StartTests

    <Fact>
    Public Sub MainRunsTheWindowThatTheOtherFormsActOn()
        ' Spreadsheet Printing Options writes its title into MainFrm through the default instance.
        Run(Sub()
                Main.ReportTitle = "Before"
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

End Class
