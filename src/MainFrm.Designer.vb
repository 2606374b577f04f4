Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFrm))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.EditRecordBtn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.Properties = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteBtn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ColumnsCmb = New System.Windows.Forms.ToolStripComboBox()
        Me.SearchTypeCombo = New System.Windows.Forms.ToolStripComboBox()
        Me.SearchBox = New System.Windows.Forms.ToolStripTextBox()
        Me.SearchBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.HighlightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewTabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ColumnCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RecordCountPanel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DocumentPanel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SizePanel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.InactivePanel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProcessingPanel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SelectedPanel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveSearchResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.SpreadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReplaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FavoriteSearchesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormulaEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatabasePropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.LockDatabaseStructureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.AutoOpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CellEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditActiveStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowColumnIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearQuickSearchListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteAllInactiveItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Grid1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PreviewDocument = New System.Drawing.Printing.PrintDocument()
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.CellEditBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Enabled = False
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator7, Me.PrintToolStripButton, Me.ToolStripButton3, Me.ToolStripSeparator3, Me.ToolStripButton11, Me.EditRecordBtn, Me.ToolStripSeparator8, Me.ToolStripButton4, Me.Properties, Me.ToolStripButton5, Me.ToolStripSeparator4, Me.DeleteBtn, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.ColumnsCmb, Me.SearchTypeCombo, Me.SearchBox, Me.SearchBox2, Me.ToolStripButton2})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1124, 38)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(35, 35)
        Me.NewToolStripButton.Text = "New"
        Me.NewToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.NewToolStripButton.ToolTipText = "New File"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(40, 35)
        Me.OpenToolStripButton.Text = "Open"
        Me.OpenToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.OpenToolStripButton.ToolTipText = "Open File"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(35, 35)
        Me.SaveToolStripButton.Text = "Save"
        Me.SaveToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SaveToolStripButton.ToolTipText = "Save File"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 38)
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(36, 35)
        Me.PrintToolStripButton.Text = "Print"
        Me.PrintToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.PrintToolStripButton.ToolTipText = "Print File"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(52, 35)
        Me.ToolStripButton3.Text = "Preview"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton3.ToolTipText = "Print Preview"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 38)
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(39, 35)
        Me.ToolStripButton11.Text = "Copy"
        Me.ToolStripButton11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'EditRecordBtn
        '
        Me.EditRecordBtn.Image = CType(resources.GetObject("EditRecordBtn.Image"), System.Drawing.Image)
        Me.EditRecordBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditRecordBtn.Name = "EditRecordBtn"
        Me.EditRecordBtn.Size = New System.Drawing.Size(31, 35)
        Me.EditRecordBtn.Text = "Edit"
        Me.EditRecordBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.EditRecordBtn.ToolTipText = "Edit Record"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 38)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(39, 35)
        Me.ToolStripButton4.Text = "Form"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton4.ToolTipText = "Form View"
        '
        'Properties
        '
        Me.Properties.Image = CType(resources.GetObject("Properties.Image"), System.Drawing.Image)
        Me.Properties.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Properties.Name = "Properties"
        Me.Properties.Size = New System.Drawing.Size(64, 35)
        Me.Properties.Text = "Properties"
        Me.Properties.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Properties.ToolTipText = "Database Properties"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(76, 35)
        Me.ToolStripButton5.Text = "Calculations"
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton5.ToolTipText = "Calculation Editor"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 38)
        '
        'DeleteBtn
        '
        Me.DeleteBtn.Image = CType(resources.GetObject("DeleteBtn.Image"), System.Drawing.Image)
        Me.DeleteBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteBtn.Name = "DeleteBtn"
        Me.DeleteBtn.Size = New System.Drawing.Size(44, 35)
        Me.DeleteBtn.Text = "Delete"
        Me.DeleteBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.DeleteBtn.ToolTipText = "Delete Record"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 38)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(75, 35)
        Me.ToolStripLabel1.Text = "Find Items In"
        '
        'ColumnsCmb
        '
        Me.ColumnsCmb.BackColor = System.Drawing.Color.SteelBlue
        Me.ColumnsCmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColumnsCmb.ForeColor = System.Drawing.Color.White
        Me.ColumnsCmb.Name = "ColumnsCmb"
        Me.ColumnsCmb.Size = New System.Drawing.Size(121, 38)
        '
        'SearchTypeCombo
        '
        Me.SearchTypeCombo.BackColor = System.Drawing.Color.SteelBlue
        Me.SearchTypeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SearchTypeCombo.ForeColor = System.Drawing.Color.White
        Me.SearchTypeCombo.Items.AddRange(New Object() {"Where Your Entry Is Found", "Where The Column Equals Your Entry", "Where The Column Is Less Than Your Entry", "Where The Column Is Greater Than Your Entry", "Where The Column's Is Within Your Range"})
        Me.SearchTypeCombo.Name = "SearchTypeCombo"
        Me.SearchTypeCombo.Size = New System.Drawing.Size(275, 38)
        '
        'SearchBox
        '
        Me.SearchBox.BackColor = System.Drawing.Color.White
        Me.SearchBox.ForeColor = System.Drawing.Color.Black
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(100, 23)
        Me.SearchBox.Text = "Enter Text"
        '
        'SearchBox2
        '
        Me.SearchBox2.BackColor = System.Drawing.Color.White
        Me.SearchBox2.ForeColor = System.Drawing.Color.Black
        Me.SearchBox2.Name = "SearchBox2"
        Me.SearchBox2.Size = New System.Drawing.Size(100, 23)
        Me.SearchBox2.Visible = False
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HighlightToolStripMenuItem, Me.NewTabToolStripMenuItem})
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(84, 19)
        Me.ToolStripButton2.Text = "Search Type"
        '
        'HighlightToolStripMenuItem
        '
        Me.HighlightToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.HighlightToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HighlightToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.HighlightToolStripMenuItem.Name = "HighlightToolStripMenuItem"
        Me.HighlightToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.HighlightToolStripMenuItem.Text = "Highlight Results"
        '
        'NewTabToolStripMenuItem
        '
        Me.NewTabToolStripMenuItem.Name = "NewTabToolStripMenuItem"
        Me.NewTabToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.NewTabToolStripMenuItem.Text = "Show In New Tab"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColumnCount, Me.RecordCountPanel, Me.ToolStripStatusLabel1, Me.DocumentPanel, Me.SizePanel, Me.InactivePanel, Me.ProcessingPanel, Me.SelectedPanel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 530)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1124, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ColumnCount
        '
        Me.ColumnCount.AutoSize = False
        Me.ColumnCount.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ColumnCount.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ColumnCount.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.ColumnCount.ForeColor = System.Drawing.Color.Black
        Me.ColumnCount.Margin = New System.Windows.Forms.Padding(0)
        Me.ColumnCount.Name = "ColumnCount"
        Me.ColumnCount.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.ColumnCount.Size = New System.Drawing.Size(150, 22)
        Me.ColumnCount.Text = "Columns"
        '
        'RecordCountPanel
        '
        Me.RecordCountPanel.AutoSize = False
        Me.RecordCountPanel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.RecordCountPanel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.RecordCountPanel.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.RecordCountPanel.ForeColor = System.Drawing.Color.Black
        Me.RecordCountPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.RecordCountPanel.Name = "RecordCountPanel"
        Me.RecordCountPanel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.RecordCountPanel.Size = New System.Drawing.Size(150, 22)
        Me.RecordCountPanel.Text = "Record Count"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'DocumentPanel
        '
        Me.DocumentPanel.AutoSize = False
        Me.DocumentPanel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.DocumentPanel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.DocumentPanel.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.DocumentPanel.ForeColor = System.Drawing.Color.Black
        Me.DocumentPanel.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.DocumentPanel.Name = "DocumentPanel"
        Me.DocumentPanel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.DocumentPanel.Size = New System.Drawing.Size(150, 22)
        Me.DocumentPanel.Text = "Status"
        '
        'SizePanel
        '
        Me.SizePanel.AutoSize = False
        Me.SizePanel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SizePanel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.SizePanel.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.SizePanel.ForeColor = System.Drawing.Color.Black
        Me.SizePanel.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.SizePanel.Name = "SizePanel"
        Me.SizePanel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.SizePanel.Size = New System.Drawing.Size(150, 22)
        Me.SizePanel.Text = "Filesize"
        '
        'InactivePanel
        '
        Me.InactivePanel.AutoSize = False
        Me.InactivePanel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.InactivePanel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.InactivePanel.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.InactivePanel.ForeColor = System.Drawing.Color.Black
        Me.InactivePanel.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.InactivePanel.Name = "InactivePanel"
        Me.InactivePanel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.InactivePanel.Size = New System.Drawing.Size(150, 22)
        Me.InactivePanel.Text = "Inactive Items:"
        '
        'ProcessingPanel
        '
        Me.ProcessingPanel.AutoSize = False
        Me.ProcessingPanel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ProcessingPanel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ProcessingPanel.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.ProcessingPanel.ForeColor = System.Drawing.Color.Black
        Me.ProcessingPanel.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ProcessingPanel.Name = "ProcessingPanel"
        Me.ProcessingPanel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.ProcessingPanel.Size = New System.Drawing.Size(150, 22)
        Me.ProcessingPanel.Text = "Ready"
        '
        'SelectedPanel
        '
        Me.SelectedPanel.AutoSize = False
        Me.SelectedPanel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SelectedPanel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.SelectedPanel.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.SelectedPanel.ForeColor = System.Drawing.Color.Black
        Me.SelectedPanel.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.SelectedPanel.Name = "SelectedPanel"
        Me.SelectedPanel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.SelectedPanel.Size = New System.Drawing.Size(108, 22)
        Me.SelectedPanel.Spring = True
        Me.SelectedPanel.Text = "Edit Mode: Active Status"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.EditToolStripMenuItem, Me.FavoriteSearchesToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(1124, 24)
        Me.MenuStrip1.TabIndex = 8
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.ToolStripMenuItem5, Me.ImportToolStripMenuItem, Me.ToolStripMenuItem6, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripMenuItem9, Me.SaveSearchResultsToolStripMenuItem, Me.ToolStripMenuItem8, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.SelectedEntriesToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.ToolStripMenuItem16, Me.SpreadToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.ToolStripMenuItem1.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.NewToolStripMenuItem.Text = "&New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(225, 6)
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ImportToolStripMenuItem.Text = "&Import CSV File"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(225, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Enabled = False
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Enabled = False
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(225, 6)
        '
        'SaveSearchResultsToolStripMenuItem
        '
        Me.SaveSearchResultsToolStripMenuItem.Enabled = False
        Me.SaveSearchResultsToolStripMenuItem.Name = "SaveSearchResultsToolStripMenuItem"
        Me.SaveSearchResultsToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.SaveSearchResultsToolStripMenuItem.Text = "Save Search &Results As"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(225, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Enabled = False
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Enabled = False
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'SelectedEntriesToolStripMenuItem
        '
        Me.SelectedEntriesToolStripMenuItem.Name = "SelectedEntriesToolStripMenuItem"
        Me.SelectedEntriesToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.SelectedEntriesToolStripMenuItem.Text = "Print Selected Entries"
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Enabled = False
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.PageSetupToolStripMenuItem.Text = "Page Setup - Printer Settings"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(225, 6)
        '
        'SpreadToolStripMenuItem
        '
        Me.SpreadToolStripMenuItem.Enabled = False
        Me.SpreadToolStripMenuItem.Name = "SpreadToolStripMenuItem"
        Me.SpreadToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.SpreadToolStripMenuItem.Text = "Spreadsheet Printing Options"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(225, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyRowToolStripMenuItem, Me.ReplaceToolStripMenuItem})
        Me.EditToolStripMenuItem.Enabled = False
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'CopyRowToolStripMenuItem
        '
        Me.CopyRowToolStripMenuItem.Name = "CopyRowToolStripMenuItem"
        Me.CopyRowToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.CopyRowToolStripMenuItem.Text = "&Copy To Clipboard"
        '
        'ReplaceToolStripMenuItem
        '
        Me.ReplaceToolStripMenuItem.Name = "ReplaceToolStripMenuItem"
        Me.ReplaceToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ReplaceToolStripMenuItem.Text = "Replace"
        '
        'FavoriteSearchesToolStripMenuItem
        '
        Me.FavoriteSearchesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearFavoritesToolStripMenuItem, Me.ToolStripMenuItem7})
        Me.FavoriteSearchesToolStripMenuItem.Name = "FavoriteSearchesToolStripMenuItem"
        Me.FavoriteSearchesToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.FavoriteSearchesToolStripMenuItem.Text = "Favorite Searches"
        '
        'ClearFavoritesToolStripMenuItem
        '
        Me.ClearFavoritesToolStripMenuItem.Name = "ClearFavoritesToolStripMenuItem"
        Me.ClearFavoritesToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ClearFavoritesToolStripMenuItem.Text = "Clear Favorites"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(148, 6)
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FormulaEditorToolStripMenuItem, Me.DatabasePropertiesToolStripMenuItem, Me.ToolStripMenuItem3, Me.LockDatabaseStructureToolStripMenuItem, Me.ToolStripMenuItem11, Me.AutoOpenToolStripMenuItem, Me.CellEditToolStripMenuItem, Me.EditActiveStatusToolStripMenuItem, Me.ToolStripMenuItem4, Me.ShowColumnIconsToolStripMenuItem, Me.ClearQuickSearchListToolStripMenuItem, Me.ToolStripMenuItem10, Me.DeleteAllInactiveItemsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Enabled = False
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools "
        '
        'FormulaEditorToolStripMenuItem
        '
        Me.FormulaEditorToolStripMenuItem.Name = "FormulaEditorToolStripMenuItem"
        Me.FormulaEditorToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.FormulaEditorToolStripMenuItem.Text = "&Calculation Editor"
        '
        'DatabasePropertiesToolStripMenuItem
        '
        Me.DatabasePropertiesToolStripMenuItem.Name = "DatabasePropertiesToolStripMenuItem"
        Me.DatabasePropertiesToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.DatabasePropertiesToolStripMenuItem.Text = "Database &Properties"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(259, 6)
        '
        'LockDatabaseStructureToolStripMenuItem
        '
        Me.LockDatabaseStructureToolStripMenuItem.Name = "LockDatabaseStructureToolStripMenuItem"
        Me.LockDatabaseStructureToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.LockDatabaseStructureToolStripMenuItem.Text = "&Lock Database Structure"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(259, 6)
        '
        'AutoOpenToolStripMenuItem
        '
        Me.AutoOpenToolStripMenuItem.CheckOnClick = True
        Me.AutoOpenToolStripMenuItem.Name = "AutoOpenToolStripMenuItem"
        Me.AutoOpenToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.AutoOpenToolStripMenuItem.Text = "&Auto Open Last File Used At Startup"
        '
        'CellEditToolStripMenuItem
        '
        Me.CellEditToolStripMenuItem.CheckOnClick = True
        Me.CellEditToolStripMenuItem.Name = "CellEditToolStripMenuItem"
        Me.CellEditToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.CellEditToolStripMenuItem.Text = "Turn On Direct Cell Editing"
        '
        'EditActiveStatusToolStripMenuItem
        '
        Me.EditActiveStatusToolStripMenuItem.Checked = True
        Me.EditActiveStatusToolStripMenuItem.CheckOnClick = True
        Me.EditActiveStatusToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EditActiveStatusToolStripMenuItem.ForeColor = System.Drawing.Color.Green
        Me.EditActiveStatusToolStripMenuItem.Name = "EditActiveStatusToolStripMenuItem"
        Me.EditActiveStatusToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.EditActiveStatusToolStripMenuItem.Text = "Edit Active Status"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(259, 6)
        '
        'ShowColumnIconsToolStripMenuItem
        '
        Me.ShowColumnIconsToolStripMenuItem.CheckOnClick = True
        Me.ShowColumnIconsToolStripMenuItem.Name = "ShowColumnIconsToolStripMenuItem"
        Me.ShowColumnIconsToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.ShowColumnIconsToolStripMenuItem.Text = "Show Column Type Icons"
        '
        'ClearQuickSearchListToolStripMenuItem
        '
        Me.ClearQuickSearchListToolStripMenuItem.Name = "ClearQuickSearchListToolStripMenuItem"
        Me.ClearQuickSearchListToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.ClearQuickSearchListToolStripMenuItem.Text = "Clear Favorite Searches"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(259, 6)
        '
        'DeleteAllInactiveItemsToolStripMenuItem
        '
        Me.DeleteAllInactiveItemsToolStripMenuItem.ForeColor = System.Drawing.Color.Maroon
        Me.DeleteAllInactiveItemsToolStripMenuItem.Name = "DeleteAllInactiveItemsToolStripMenuItem"
        Me.DeleteAllInactiveItemsToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.DeleteAllInactiveItemsToolStripMenuItem.Text = "Delete All Inactive Items"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.AboutToolStripMenuItem.Text = "&About Visual Database Creator"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Text")
        Me.ImageList1.Images.SetKeyName(1, "Picture")
        Me.ImageList1.Images.SetKeyName(2, "Date")
        Me.ImageList1.Images.SetKeyName(3, "Money")
        Me.ImageList1.Images.SetKeyName(4, "Calc")
        Me.ImageList1.Images.SetKeyName(5, "Number")
        Me.ImageList1.Images.SetKeyName(6, "inactive")
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.Grid1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1116, 442)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Spreadsheet"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowColumnReorder = True
        Me.Grid1.CheckBoxes = True
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.FullRowSelect = True
        Me.Grid1.GridLines = True
        Me.Grid1.HideSelection = False
        Me.Grid1.LabelWrap = False
        Me.Grid1.Location = New System.Drawing.Point(3, 3)
        Me.Grid1.Margin = New System.Windows.Forms.Padding(0)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(1110, 436)
        Me.Grid1.SmallImageList = Me.ImageList1
        Me.Grid1.TabIndex = 1
        Me.Grid1.UseCompatibleStateImageBehavior = False
        Me.Grid1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Index"
        Me.ColumnHeader1.Width = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(72, 18)
        Me.TabControl1.Location = New System.Drawing.Point(0, 62)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1124, 468)
        Me.TabControl1.TabIndex = 7
        Me.TabControl1.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(623, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 13
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PreviewDocument
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "DefaultSpot", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PrintPreviewDialog1.Document = Me.PreviewDocument
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.UseAntiAlias = True
        Me.PrintPreviewDialog1.Visible = False
        '
        'CellEditBox
        '
        Me.CellEditBox.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CellEditBox.Location = New System.Drawing.Point(663, 5)
        Me.CellEditBox.Name = "CellEditBox"
        Me.CellEditBox.Size = New System.Drawing.Size(133, 21)
        Me.CellEditBox.TabIndex = 15
        Me.CellEditBox.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(600, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "This Column Below"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(721, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Using These Paramenters"
        '
        'MainFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1124, 552)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CellEditBox)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = False
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainFrm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Product Name"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
