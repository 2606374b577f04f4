<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintOptions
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.PrintedList = New System.Windows.Forms.CheckedListBox()
        Me.PrintInactiveChk = New System.Windows.Forms.CheckBox()
        Me.LinesChk = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TitleBox = New System.Windows.Forms.TextBox()
        Me.BoldChk = New System.Windows.Forms.CheckBox()
        Me.FontNumber = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.FontNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(156, 206)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'PrintedList
        '
        Me.PrintedList.CheckOnClick = True
        Me.PrintedList.FormattingEnabled = True
        Me.PrintedList.Location = New System.Drawing.Point(15, 25)
        Me.PrintedList.Name = "PrintedList"
        Me.PrintedList.Size = New System.Drawing.Size(128, 214)
        Me.PrintedList.TabIndex = 41
        Me.PrintedList.ThreeDCheckBoxes = True
        '
        'PrintInactiveChk
        '
        Me.PrintInactiveChk.AutoSize = True
        Me.PrintInactiveChk.Location = New System.Drawing.Point(156, 79)
        Me.PrintInactiveChk.Name = "PrintInactiveChk"
        Me.PrintInactiveChk.Size = New System.Drawing.Size(116, 17)
        Me.PrintInactiveChk.TabIndex = 40
        Me.PrintInactiveChk.Text = "Print Inactive Items"
        Me.PrintInactiveChk.UseVisualStyleBackColor = True
        '
        'LinesChk
        '
        Me.LinesChk.AutoSize = True
        Me.LinesChk.Location = New System.Drawing.Point(156, 56)
        Me.LinesChk.Name = "LinesChk"
        Me.LinesChk.Size = New System.Drawing.Size(141, 17)
        Me.LinesChk.TabIndex = 39
        Me.LinesChk.Text = "Print Row Dividing Lines"
        Me.LinesChk.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Printed Columns"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(146, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Spreadsheet Title"
        '
        'TitleBox
        '
        Me.TitleBox.Location = New System.Drawing.Point(149, 25)
        Me.TitleBox.Name = "TitleBox"
        Me.TitleBox.Size = New System.Drawing.Size(157, 20)
        Me.TitleBox.TabIndex = 36
        '
        'BoldChk
        '
        Me.BoldChk.AutoSize = True
        Me.BoldChk.Location = New System.Drawing.Point(156, 102)
        Me.BoldChk.Name = "BoldChk"
        Me.BoldChk.Size = New System.Drawing.Size(90, 17)
        Me.BoldChk.TabIndex = 42
        Me.BoldChk.Text = "Bold Headers"
        Me.BoldChk.UseVisualStyleBackColor = True
        '
        'FontNumber
        '
        Me.FontNumber.Location = New System.Drawing.Point(156, 141)
        Me.FontNumber.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.FontNumber.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.FontNumber.Name = "FontNumber"
        Me.FontNumber.Size = New System.Drawing.Size(42, 20)
        Me.FontNumber.TabIndex = 43
        Me.FontNumber.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(204, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Font Size"
        '
        'PrintOptions
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(321, 247)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FontNumber)
        Me.Controls.Add(Me.BoldChk)
        Me.Controls.Add(Me.PrintedList)
        Me.Controls.Add(Me.PrintInactiveChk)
        Me.Controls.Add(Me.LinesChk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TitleBox)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrintOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SpreadSheet Printing Options"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.FontNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents PrintedList As System.Windows.Forms.CheckedListBox
    Friend WithEvents PrintInactiveChk As System.Windows.Forms.CheckBox
    Friend WithEvents LinesChk As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TitleBox As System.Windows.Forms.TextBox
    Friend WithEvents BoldChk As System.Windows.Forms.CheckBox
    Friend WithEvents FontNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
