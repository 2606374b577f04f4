''' <summary>
''' Sets the entry option of the column named by PropertiesFrm.EntryColumn. MainFrm.EntryOptions
''' holds it as column|KIND|value..., which the Edit Data form and Form View split on "|": LIST
''' with the choices from field 2 on, DATE, UNIQUE, SERIAL with the last serial number, or STATIC
''' with a fixed value. No option removes the column's entry.
''' </summary>
Public Class EntryOptionsFrm

    Private Sub EntryOptionsFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sColumn As String = PropertiesFrm.EntryColumn
        ColumnLbl.Text = sColumn
        ' The dialog is shown again for other columns, so values from the last one are cleared.
        ValuesBox.Text = ""
        NoneOpt.Checked = True
        If Not MainFrm.EntryOptions.ContainsKey(sColumn) Then Exit Sub

        Dim sFields As String() = Split(MainFrm.EntryOptions(sColumn), "|")
        For Each Opt As RadioButton In OptionsBox.Controls
            If Opt.Tag = sFields(1) Then Opt.Checked = True
        Next
        If UBound(sFields) >= 2 Then ValuesBox.Lines = sFields.Skip(2).ToArray
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim sColumn As String = PropertiesFrm.EntryColumn
        Dim sKind As String = OptionsBox.Controls.Cast(Of RadioButton).First(Function(Opt) Opt.Checked).Tag
        Dim sEntry As String = sColumn & "|" & sKind

        Select Case sKind
            Case "LIST"
                ' Each line is one choice; blank lines are left out.
                For Each sLine As String In ValuesBox.Lines
                    If Trim(sLine) <> "" Then sEntry = sEntry & "|" & Trim(sLine)
                Next
            Case "SERIAL"
                sEntry = sEntry & "|" & Val(ValuesBox.Text)
            Case "STATIC"
                sEntry = sEntry & "|" & Trim(ValuesBox.Text)
        End Select

        MainFrm.EntryOptions.Remove(sColumn)
        If sKind <> "" Then MainFrm.EntryOptions.Add(sColumn, sEntry)
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

End Class
