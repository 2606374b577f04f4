<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcFrm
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.FormulaBox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ColumnList = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CloseBracketBtn = New System.Windows.Forms.Button
        Me.OpenBracketBtn = New System.Windows.Forms.Button
        Me.ClearBtn = New System.Windows.Forms.Button
        Me.PeriodBtn = New System.Windows.Forms.Button
        Me.BackBtn = New System.Windows.Forms.Button
        Me.DivideBtn = New System.Windows.Forms.Button
        Me.TimesBtn = New System.Windows.Forms.Button
        Me.MinusBtn = New System.Windows.Forms.Button
        Me.PlusBtn = New System.Windows.Forms.Button
        Me.Digit0Btn = New System.Windows.Forms.Button
        Me.Digit2Btn = New System.Windows.Forms.Button
        Me.Digit3Btn = New System.Windows.Forms.Button
        Me.Digit4Btn = New System.Windows.Forms.Button
        Me.Digit9Btn = New System.Windows.Forms.Button
        Me.Digit8Btn = New System.Windows.Forms.Button
        Me.Digit7Btn = New System.Windows.Forms.Button
        Me.Digit6Btn = New System.Windows.Forms.Button
        Me.Digit5Btn = New System.Windows.Forms.Button
        Me.Digit1Btn = New System.Windows.Forms.Button
        Me.CurrentColumns = New System.Windows.Forms.ListBox
        Me.ApplyFormulaBtn = New System.Windows.Forms.Button
        Me.RecalculateBtn = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(456, 272)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(154, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(82, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(5, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Close"
        '
        'FormulaBox
        '
        Me.FormulaBox.BackColor = System.Drawing.Color.CornflowerBlue
        Me.FormulaBox.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormulaBox.ForeColor = System.Drawing.Color.White
        Me.FormulaBox.Location = New System.Drawing.Point(12, 22)
        Me.FormulaBox.Multiline = True
        Me.FormulaBox.Name = "FormulaBox"
        Me.FormulaBox.Size = New System.Drawing.Size(437, 109)
        Me.FormulaBox.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Calculation For Selected Column"
        '
        'ColumnList
        '
        Me.ColumnList.FormattingEnabled = True
        Me.ColumnList.Location = New System.Drawing.Point(455, 22)
        Me.ColumnList.Name = "ColumnList"
        Me.ColumnList.Size = New System.Drawing.Size(155, 186)
        Me.ColumnList.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(452, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Numeric Columns"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CloseBracketBtn)
        Me.GroupBox1.Controls.Add(Me.OpenBracketBtn)
        Me.GroupBox1.Controls.Add(Me.ClearBtn)
        Me.GroupBox1.Controls.Add(Me.PeriodBtn)
        Me.GroupBox1.Controls.Add(Me.BackBtn)
        Me.GroupBox1.Controls.Add(Me.DivideBtn)
        Me.GroupBox1.Controls.Add(Me.TimesBtn)
        Me.GroupBox1.Controls.Add(Me.MinusBtn)
        Me.GroupBox1.Controls.Add(Me.PlusBtn)
        Me.GroupBox1.Controls.Add(Me.Digit0Btn)
        Me.GroupBox1.Controls.Add(Me.Digit2Btn)
        Me.GroupBox1.Controls.Add(Me.Digit3Btn)
        Me.GroupBox1.Controls.Add(Me.Digit4Btn)
        Me.GroupBox1.Controls.Add(Me.Digit9Btn)
        Me.GroupBox1.Controls.Add(Me.Digit8Btn)
        Me.GroupBox1.Controls.Add(Me.Digit7Btn)
        Me.GroupBox1.Controls.Add(Me.Digit6Btn)
        Me.GroupBox1.Controls.Add(Me.Digit5Btn)
        Me.GroupBox1.Controls.Add(Me.Digit1Btn)
        Me.GroupBox1.Controls.Add(Me.CurrentColumns)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(12, 137)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(437, 166)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Controls"
        '
        'CloseBracketBtn
        '
        Me.CloseBracketBtn.Location = New System.Drawing.Point(243, 51)
        Me.CloseBracketBtn.Name = "CloseBracketBtn"
        Me.CloseBracketBtn.Size = New System.Drawing.Size(37, 30)
        Me.CloseBracketBtn.TabIndex = 19
        Me.CloseBracketBtn.Text = ")"
        Me.CloseBracketBtn.UseVisualStyleBackColor = True
        '
        'OpenBracketBtn
        '
        Me.OpenBracketBtn.Location = New System.Drawing.Point(243, 15)
        Me.OpenBracketBtn.Name = "OpenBracketBtn"
        Me.OpenBracketBtn.Size = New System.Drawing.Size(37, 30)
        Me.OpenBracketBtn.TabIndex = 18
        Me.OpenBracketBtn.Text = "("
        Me.OpenBracketBtn.UseVisualStyleBackColor = True
        '
        'ClearBtn
        '
        Me.ClearBtn.Location = New System.Drawing.Point(362, 58)
        Me.ClearBtn.Name = "ClearBtn"
        Me.ClearBtn.Size = New System.Drawing.Size(69, 29)
        Me.ClearBtn.TabIndex = 17
        Me.ClearBtn.Text = "&Clear"
        Me.ClearBtn.UseVisualStyleBackColor = True
        '
        'PeriodBtn
        '
        Me.PeriodBtn.Location = New System.Drawing.Point(159, 126)
        Me.PeriodBtn.Name = "PeriodBtn"
        Me.PeriodBtn.Size = New System.Drawing.Size(37, 30)
        Me.PeriodBtn.TabIndex = 16
        Me.PeriodBtn.Text = "."
        Me.PeriodBtn.UseVisualStyleBackColor = True
        '
        'BackBtn
        '
        Me.BackBtn.Location = New System.Drawing.Point(361, 19)
        Me.BackBtn.Name = "BackBtn"
        Me.BackBtn.Size = New System.Drawing.Size(70, 29)
        Me.BackBtn.TabIndex = 15
        Me.BackBtn.Text = "Back"
        Me.BackBtn.UseVisualStyleBackColor = True
        '
        'DivideBtn
        '
        Me.DivideBtn.Location = New System.Drawing.Point(304, 133)
        Me.DivideBtn.Name = "DivideBtn"
        Me.DivideBtn.Size = New System.Drawing.Size(37, 30)
        Me.DivideBtn.TabIndex = 14
        Me.DivideBtn.Text = "/"
        Me.DivideBtn.UseVisualStyleBackColor = True
        '
        'TimesBtn
        '
        Me.TimesBtn.Location = New System.Drawing.Point(304, 93)
        Me.TimesBtn.Name = "TimesBtn"
        Me.TimesBtn.Size = New System.Drawing.Size(37, 30)
        Me.TimesBtn.TabIndex = 13
        Me.TimesBtn.Text = "*"
        Me.TimesBtn.UseVisualStyleBackColor = True
        '
        'MinusBtn
        '
        Me.MinusBtn.Location = New System.Drawing.Point(304, 58)
        Me.MinusBtn.Name = "MinusBtn"
        Me.MinusBtn.Size = New System.Drawing.Size(37, 30)
        Me.MinusBtn.TabIndex = 12
        Me.MinusBtn.Text = "-"
        Me.MinusBtn.UseVisualStyleBackColor = True
        '
        'PlusBtn
        '
        Me.PlusBtn.Location = New System.Drawing.Point(304, 19)
        Me.PlusBtn.Name = "PlusBtn"
        Me.PlusBtn.Size = New System.Drawing.Size(37, 30)
        Me.PlusBtn.TabIndex = 11
        Me.PlusBtn.Text = "+"
        Me.PlusBtn.UseVisualStyleBackColor = True
        '
        'Digit0Btn
        '
        Me.Digit0Btn.Location = New System.Drawing.Point(116, 126)
        Me.Digit0Btn.Name = "Digit0Btn"
        Me.Digit0Btn.Size = New System.Drawing.Size(37, 30)
        Me.Digit0Btn.TabIndex = 10
        Me.Digit0Btn.Text = "0"
        Me.Digit0Btn.UseVisualStyleBackColor = True
        '
        'Digit2Btn
        '
        Me.Digit2Btn.Location = New System.Drawing.Point(160, 15)
        Me.Digit2Btn.Name = "Digit2Btn"
        Me.Digit2Btn.Size = New System.Drawing.Size(37, 30)
        Me.Digit2Btn.TabIndex = 9
        Me.Digit2Btn.Text = "2"
        Me.Digit2Btn.UseVisualStyleBackColor = True
        '
        'Digit3Btn
        '
        Me.Digit3Btn.Location = New System.Drawing.Point(200, 15)
        Me.Digit3Btn.Name = "Digit3Btn"
        Me.Digit3Btn.Size = New System.Drawing.Size(37, 30)
        Me.Digit3Btn.TabIndex = 8
        Me.Digit3Btn.Text = "3"
        Me.Digit3Btn.UseVisualStyleBackColor = True
        '
        'Digit4Btn
        '
        Me.Digit4Btn.Location = New System.Drawing.Point(114, 51)
        Me.Digit4Btn.Name = "Digit4Btn"
        Me.Digit4Btn.Size = New System.Drawing.Size(37, 30)
        Me.Digit4Btn.TabIndex = 7
        Me.Digit4Btn.Text = "4"
        Me.Digit4Btn.UseVisualStyleBackColor = True
        '
        'Digit9Btn
        '
        Me.Digit9Btn.Location = New System.Drawing.Point(202, 90)
        Me.Digit9Btn.Name = "Digit9Btn"
        Me.Digit9Btn.Size = New System.Drawing.Size(37, 30)
        Me.Digit9Btn.TabIndex = 6
        Me.Digit9Btn.Text = "9"
        Me.Digit9Btn.UseVisualStyleBackColor = True
        '
        'Digit8Btn
        '
        Me.Digit8Btn.Location = New System.Drawing.Point(159, 90)
        Me.Digit8Btn.Name = "Digit8Btn"
        Me.Digit8Btn.Size = New System.Drawing.Size(37, 30)
        Me.Digit8Btn.TabIndex = 5
        Me.Digit8Btn.Text = "8"
        Me.Digit8Btn.UseVisualStyleBackColor = True
        '
        'Digit7Btn
        '
        Me.Digit7Btn.Location = New System.Drawing.Point(114, 90)
        Me.Digit7Btn.Name = "Digit7Btn"
        Me.Digit7Btn.Size = New System.Drawing.Size(37, 30)
        Me.Digit7Btn.TabIndex = 4
        Me.Digit7Btn.Text = "7"
        Me.Digit7Btn.UseVisualStyleBackColor = True
        '
        'Digit6Btn
        '
        Me.Digit6Btn.Location = New System.Drawing.Point(202, 51)
        Me.Digit6Btn.Name = "Digit6Btn"
        Me.Digit6Btn.Size = New System.Drawing.Size(37, 30)
        Me.Digit6Btn.TabIndex = 3
        Me.Digit6Btn.Text = "6"
        Me.Digit6Btn.UseVisualStyleBackColor = True
        '
        'Digit5Btn
        '
        Me.Digit5Btn.Location = New System.Drawing.Point(157, 51)
        Me.Digit5Btn.Name = "Digit5Btn"
        Me.Digit5Btn.Size = New System.Drawing.Size(37, 30)
        Me.Digit5Btn.TabIndex = 2
        Me.Digit5Btn.Text = "5"
        Me.Digit5Btn.UseVisualStyleBackColor = True
        '
        'Digit1Btn
        '
        Me.Digit1Btn.Location = New System.Drawing.Point(114, 15)
        Me.Digit1Btn.Name = "Digit1Btn"
        Me.Digit1Btn.Size = New System.Drawing.Size(40, 30)
        Me.Digit1Btn.TabIndex = 1
        Me.Digit1Btn.Text = "1"
        Me.Digit1Btn.UseVisualStyleBackColor = True
        '
        'CurrentColumns
        '
        Me.CurrentColumns.FormattingEnabled = True
        Me.CurrentColumns.Location = New System.Drawing.Point(9, 17)
        Me.CurrentColumns.Name = "CurrentColumns"
        Me.CurrentColumns.Size = New System.Drawing.Size(101, 134)
        Me.CurrentColumns.TabIndex = 0
        '
        'ApplyFormulaBtn
        '
        Me.ApplyFormulaBtn.Location = New System.Drawing.Point(455, 214)
        Me.ApplyFormulaBtn.Name = "ApplyFormulaBtn"
        Me.ApplyFormulaBtn.Size = New System.Drawing.Size(154, 28)
        Me.ApplyFormulaBtn.TabIndex = 6
        Me.ApplyFormulaBtn.Text = "&Apply Formula"
        Me.ApplyFormulaBtn.UseVisualStyleBackColor = True
        '
        'RecalculateBtn
        '
        Me.RecalculateBtn.Location = New System.Drawing.Point(456, 246)
        Me.RecalculateBtn.Name = "RecalculateBtn"
        Me.RecalculateBtn.Size = New System.Drawing.Size(153, 24)
        Me.RecalculateBtn.TabIndex = 7
        Me.RecalculateBtn.Text = "Recalculate All Rows"
        Me.RecalculateBtn.UseVisualStyleBackColor = True
        '
        'CalcFrm
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(622, 313)
        Me.ControlBox = False
        Me.Controls.Add(Me.RecalculateBtn)
        Me.Controls.Add(Me.ApplyFormulaBtn)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ColumnList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FormulaBox)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CalcFrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calculation Editor"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents FormulaBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColumnList As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CurrentColumns As System.Windows.Forms.ListBox
    Friend WithEvents Digit1Btn As System.Windows.Forms.Button
    Friend WithEvents DivideBtn As System.Windows.Forms.Button
    Friend WithEvents TimesBtn As System.Windows.Forms.Button
    Friend WithEvents MinusBtn As System.Windows.Forms.Button
    Friend WithEvents PlusBtn As System.Windows.Forms.Button
    Friend WithEvents Digit0Btn As System.Windows.Forms.Button
    Friend WithEvents Digit2Btn As System.Windows.Forms.Button
    Friend WithEvents Digit3Btn As System.Windows.Forms.Button
    Friend WithEvents Digit4Btn As System.Windows.Forms.Button
    Friend WithEvents Digit9Btn As System.Windows.Forms.Button
    Friend WithEvents Digit8Btn As System.Windows.Forms.Button
    Friend WithEvents Digit7Btn As System.Windows.Forms.Button
    Friend WithEvents Digit6Btn As System.Windows.Forms.Button
    Friend WithEvents Digit5Btn As System.Windows.Forms.Button
    Friend WithEvents BackBtn As System.Windows.Forms.Button
    Friend WithEvents PeriodBtn As System.Windows.Forms.Button
    Friend WithEvents ClearBtn As System.Windows.Forms.Button
    Friend WithEvents CloseBracketBtn As System.Windows.Forms.Button
    Friend WithEvents OpenBracketBtn As System.Windows.Forms.Button
    Friend WithEvents ApplyFormulaBtn As System.Windows.Forms.Button
    Friend WithEvents RecalculateBtn As System.Windows.Forms.Button
End Class
