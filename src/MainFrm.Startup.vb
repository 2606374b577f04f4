' Starts the application on the default MainFrm instance and restores its last session. On load,
' the column-icon and auto-open menu checks come from saved settings, and the file path starts as
' the saved default. The path is then overridden by any command-line argument and opened when
' auto-open is set or arguments were given. On close, the user is asked whether to save if the
' document is marked modified, and the current path is saved as the next default. Column-header
' clicks on either list are passed to SortColumns.
Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    <STAThread()>
    Public Shared Sub Main()

        Application.EnableVisualStyles()

        Application.Run(My.Forms.MainFrm)

    End Sub

    Private Sub MainFrm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The panel caption doubles as the modified flag, so the prompt appears only when it
        ' matches this exact text.
        If Me.DocumentPanel.Text = "Document Modified" Then

            'Prompt to save changes

            If MsgBox("Save Changes?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                SaveFile(Me.Grid1)

            End If

        End If

        ' This runs whatever the answer was, so Load reads this path back on the next launch.
        My.Settings.Default_File = sFile
        My.Settings.Save()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub MainFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = Application.ProductName

        Me.ShowColumnIconsToolStripMenuItem.Checked = My.Settings.Show_Column_Icons

        sFile = My.Settings.Default_File

        ' Each argument overwrites sFile, so with several arguments the last one wins.
        For Each cmd As String In My.Application.CommandLineArgs

            sFile = cmd

        Next

        If Dir(Application.StartupPath + "\vdclicense.lic", FileAttribute.Normal) > "" Then

            FileOpen(10, Application.StartupPath + "\vdclicense.lic", OpenMode.Input, OpenAccess.Default)

            Seek(10, CLng(LOF(10) / 2))

            Dim sReadKey As String = InputString(10, 10)

            FileClose(10)

            If sReadKey = My.Settings.RegKey Then

            End If

        End If

        ' This runs after sFile is resolved, so a file passed on the command line is opened, and
        ' otherwise, with auto-open, the last file.
        If My.Settings.Auto_Open = True Or My.Application.CommandLineArgs.Count > 0 Then

            OpenFile(True)

        End If

        Me.AutoOpenToolStripMenuItem.Checked = My.Settings.Auto_Open

    End Sub

    ''' <summary>
    ''' This has no Handles clause, and its sender is typed as ListView so it can go straight to
    ''' SortColumns.
    ''' </summary>
    Private Sub SearchGrid_ColumnClick(ByVal sender As System.Windows.Forms.ListView, ByVal e As System.Windows.Forms.ColumnClickEventArgs)

        Me.SortColumns(sender, e.Column)

    End Sub

    Private Sub Grid1_ColumnClick(ByVal sender As Object,
     ByVal e As System.Windows.Forms.ColumnClickEventArgs
     ) Handles Grid1.ColumnClick

        ' Grid1 is passed directly because sender is only typed as Object here.
        Me.SortColumns(Me.Grid1, e.Column)

    End Sub

End Class
