<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntryOptionsFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ColumnLbl = New System.Windows.Forms.Label()
        Me.OptionsBox = New System.Windows.Forms.GroupBox()
        Me.NoneOpt = New System.Windows.Forms.RadioButton()
        Me.ListOpt = New System.Windows.Forms.RadioButton()
        Me.DateOpt = New System.Windows.Forms.RadioButton()
        Me.UniqueOpt = New System.Windows.Forms.RadioButton()
        Me.SerialOpt = New System.Windows.Forms.RadioButton()
        Me.StaticOpt = New System.Windows.Forms.RadioButton()
        Me.ValuesLbl = New System.Windows.Forms.Label()
        Me.ValuesBox = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OptionsBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnLbl
        '
        Me.ColumnLbl.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
        Me.ColumnLbl.Location = New System.Drawing.Point(12, 9)
        Me.ColumnLbl.Name = "ColumnLbl"
        Me.ColumnLbl.Size = New System.Drawing.Size(360, 17)
        Me.ColumnLbl.TabIndex = 0
        '
        'OptionsBox
        '
        Me.OptionsBox.Controls.Add(Me.NoneOpt)
        Me.OptionsBox.Controls.Add(Me.ListOpt)
        Me.OptionsBox.Controls.Add(Me.DateOpt)
        Me.OptionsBox.Controls.Add(Me.UniqueOpt)
        Me.OptionsBox.Controls.Add(Me.SerialOpt)
        Me.OptionsBox.Controls.Add(Me.StaticOpt)
        Me.OptionsBox.Location = New System.Drawing.Point(12, 32)
        Me.OptionsBox.Name = "OptionsBox"
        Me.OptionsBox.Size = New System.Drawing.Size(170, 160)
        Me.OptionsBox.TabIndex = 1
        Me.OptionsBox.TabStop = False
        Me.OptionsBox.Text = "Entry Option"
        '
        'NoneOpt
        '
        Me.NoneOpt.AutoSize = True
        Me.NoneOpt.Location = New System.Drawing.Point(10, 20)
        Me.NoneOpt.Name = "NoneOpt"
        Me.NoneOpt.TabIndex = 0
        Me.NoneOpt.Tag = ""
        Me.NoneOpt.Text = "No Entry Option"
        '
        'ListOpt
        '
        Me.ListOpt.AutoSize = True
        Me.ListOpt.Location = New System.Drawing.Point(10, 42)
        Me.ListOpt.Name = "ListOpt"
        Me.ListOpt.TabIndex = 1
        Me.ListOpt.Tag = "LIST"
        Me.ListOpt.Text = "List Of Choices"
        '
        'DateOpt
        '
        Me.DateOpt.AutoSize = True
        Me.DateOpt.Location = New System.Drawing.Point(10, 64)
        Me.DateOpt.Name = "DateOpt"
        Me.DateOpt.TabIndex = 2
        Me.DateOpt.Tag = "DATE"
        Me.DateOpt.Text = "Today's Date"
        '
        'UniqueOpt
        '
        Me.UniqueOpt.AutoSize = True
        Me.UniqueOpt.Location = New System.Drawing.Point(10, 86)
        Me.UniqueOpt.Name = "UniqueOpt"
        Me.UniqueOpt.TabIndex = 3
        Me.UniqueOpt.Tag = "UNIQUE"
        Me.UniqueOpt.Text = "Unique Values Only"
        '
        'SerialOpt
        '
        Me.SerialOpt.AutoSize = True
        Me.SerialOpt.Location = New System.Drawing.Point(10, 108)
        Me.SerialOpt.Name = "SerialOpt"
        Me.SerialOpt.TabIndex = 4
        Me.SerialOpt.Tag = "SERIAL"
        Me.SerialOpt.Text = "Serial Number"
        '
        'StaticOpt
        '
        Me.StaticOpt.AutoSize = True
        Me.StaticOpt.Location = New System.Drawing.Point(10, 130)
        Me.StaticOpt.Name = "StaticOpt"
        Me.StaticOpt.TabIndex = 5
        Me.StaticOpt.Tag = "STATIC"
        Me.StaticOpt.Text = "Fixed Value"
        '
        'ValuesLbl
        '
        Me.ValuesLbl.Location = New System.Drawing.Point(192, 32)
        Me.ValuesLbl.Name = "ValuesLbl"
        Me.ValuesLbl.Size = New System.Drawing.Size(180, 30)
        Me.ValuesLbl.TabIndex = 2
        Me.ValuesLbl.Text = "Choices (one per line), last serial number or fixed value"
        '
        'ValuesBox
        '
        Me.ValuesBox.AcceptsReturn = True
        Me.ValuesBox.Location = New System.Drawing.Point(192, 66)
        Me.ValuesBox.Multiline = True
        Me.ValuesBox.Name = "ValuesBox"
        Me.ValuesBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ValuesBox.Size = New System.Drawing.Size(180, 126)
        Me.ValuesBox.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(216, 202)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(297, 202)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 5
        Me.Cancel_Button.Text = "Cancel"
        '
        'EntryOptionsFrm
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(384, 237)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.ValuesBox)
        Me.Controls.Add(Me.ValuesLbl)
        Me.Controls.Add(Me.OptionsBox)
        Me.Controls.Add(Me.ColumnLbl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EntryOptionsFrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Entry Options"
        Me.OptionsBox.ResumeLayout(False)
        Me.OptionsBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ColumnLbl As System.Windows.Forms.Label
    Friend WithEvents OptionsBox As System.Windows.Forms.GroupBox
    Friend WithEvents NoneOpt As System.Windows.Forms.RadioButton
    Friend WithEvents ListOpt As System.Windows.Forms.RadioButton
    Friend WithEvents DateOpt As System.Windows.Forms.RadioButton
    Friend WithEvents UniqueOpt As System.Windows.Forms.RadioButton
    Friend WithEvents SerialOpt As System.Windows.Forms.RadioButton
    Friend WithEvents StaticOpt As System.Windows.Forms.RadioButton
    Friend WithEvents ValuesLbl As System.Windows.Forms.Label
    Friend WithEvents ValuesBox As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
