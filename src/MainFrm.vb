' Declares the designer-managed half of the main window form. It holds the form's controls: menu
' items, toolbar buttons and combo boxes, search text boxes, status-bar labels, a print dialog and
' a text box for in-place cell edits. The WithEvents fields let handler methods elsewhere in the
' class attach to these controls with Handles clauses. Public fields below them hold form-level
' state that any code with a form reference can read or change, such as the sort column, the
' current record index, the report page count, the file path and a password string. Dispose
' releases the designer's component container before running the base form's cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base form's Dispose run even if disposing the component
        ' container throws, so the form's own resources are still released.
        Try
            ' The container is disposed only on an explicit Dispose, when disposing is True. It is
            ' skipped when components was never created, which happens when no designer component
            ' needed it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the form's window handle and its child controls, so it must
            ' run on every path through this method.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is Friend so that other code in the same assembly can reach it.
    ''' WithEvents means that reassigning a field moves its Handles-bound event handlers to the new
    ''' control.
    ''' </summary>
    Friend WithEvents CopyRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditRecordBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SizePanel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ReplaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentPanel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents AutoOpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnsCmb As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents SearchBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents HighlightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowColumnIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatabasePropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LockDatabaseStructureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InactivePanel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SpreadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearQuickSearchListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcessingPanel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents SelectedPanel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EditActiveStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents SearchTypeCombo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents SearchBox2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents DeleteAllInactiveItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FavoriteSearchesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearFavoritesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' This plain TextBox sits outside the tool strips and works together with the three public
    ''' cell-editing fields declared below.
    ''' </summary>
    Friend WithEvents CellEditBox As System.Windows.Forms.TextBox
    Friend WithEvents CellEditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedEntriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Public SearchListView As System.Windows.Forms.ListView                 'Used for cell editing functionality.
    Public CellEditInt As Integer                                           'Used for cell editing functionality.
    Public CellListItem As System.Windows.Forms.ListViewItem               'Used for cell editing functionality.
    ''' <summary>
    ''' With no initializer this starts at 0, like every Integer field here, until other code
    ''' assigns it.
    ''' </summary>
    Public sIndexKey As Integer
    ''' <summary>
    ''' Starts at 0, so code that reads this before any sort sees the first column.
    ''' </summary>
    Public SortColumn As Integer                                            'Keeps track of the last column the data set was sorted by.
    Public iRecord As Integer                                               'Keeps track of the current record index when using the Edit Record Form.
    Public iPages As Integer                                                'Sets the number of pages to insert into the custom report layout.
    ''' <summary>
    ''' All four Boolean flags start as False until some code sets them.
    ''' </summary>
    Public bSelected As Boolean
    Public bSortOrder As Boolean
    Public bLoadingFile As Boolean
    Public bCalcErrors As Boolean
    ''' <summary>
    ''' The String fields start as Nothing rather than an empty string, so code reading them before
    ''' assignment must allow for Nothing.
    ''' </summary>
    Public sFile As String
    Public ReportTitle As String
    Public LockPass As String

End Class
