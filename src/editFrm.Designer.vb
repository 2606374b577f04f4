<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class editFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(editFrm))
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewRecord = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.updateBtn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.homeBtn = New System.Windows.Forms.ToolStripButton()
        Me.backBtn = New System.Windows.Forms.ToolStripButton()
        Me.nextBtn = New System.Windows.Forms.ToolStripButton()
        Me.lastBtn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.deleteRowBtn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(104, 0)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(1)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(315, 368)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripButton, Me.ToolStripSeparator2, Me.NewRecord, Me.ToolStripSeparator1, Me.NewToolStripButton, Me.updateBtn, Me.ToolStripSeparator3, Me.homeBtn, Me.backBtn, Me.nextBtn, Me.lastBtn, Me.ToolStripSeparator4, Me.deleteRowBtn})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(104, 368)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(102, 20)
        Me.SaveToolStripButton.Text = "&Save File"
        Me.SaveToolStripButton.ToolTipText = "Save File"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(102, 6)
        '
        'NewRecord
        '
        Me.NewRecord.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewRecord.ForeColor = System.Drawing.Color.Black
        Me.NewRecord.Image = CType(resources.GetObject("NewRecord.Image"), System.Drawing.Image)
        Me.NewRecord.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewRecord.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewRecord.Name = "NewRecord"
        Me.NewRecord.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.NewRecord.Size = New System.Drawing.Size(102, 22)
        Me.NewRecord.Text = "Clear"
        Me.NewRecord.ToolTipText = "Clear Edit Boxes"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(102, 6)
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.NewToolStripButton.Size = New System.Drawing.Size(102, 22)
        Me.NewToolStripButton.Text = "Add Record"
        Me.NewToolStripButton.ToolTipText = "Add New Entry"
        '
        'updateBtn
        '
        Me.updateBtn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updateBtn.Image = CType(resources.GetObject("updateBtn.Image"), System.Drawing.Image)
        Me.updateBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.updateBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.updateBtn.Name = "updateBtn"
        Me.updateBtn.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.updateBtn.Size = New System.Drawing.Size(102, 22)
        Me.updateBtn.Text = "Update Record"
        Me.updateBtn.ToolTipText = "Update Record"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(102, 6)
        '
        'homeBtn
        '
        Me.homeBtn.Image = CType(resources.GetObject("homeBtn.Image"), System.Drawing.Image)
        Me.homeBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.homeBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.homeBtn.Name = "homeBtn"
        Me.homeBtn.Size = New System.Drawing.Size(102, 20)
        Me.homeBtn.Text = "First Record"
        Me.homeBtn.ToolTipText = "Navigate To First Record"
        '
        'backBtn
        '
        Me.backBtn.Image = CType(resources.GetObject("backBtn.Image"), System.Drawing.Image)
        Me.backBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.backBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.backBtn.Name = "backBtn"
        Me.backBtn.Size = New System.Drawing.Size(102, 20)
        Me.backBtn.Text = "Back"
        Me.backBtn.ToolTipText = "Navigate To Previous Record"
        '
        'nextBtn
        '
        Me.nextBtn.Image = CType(resources.GetObject("nextBtn.Image"), System.Drawing.Image)
        Me.nextBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.nextBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.nextBtn.Name = "nextBtn"
        Me.nextBtn.Size = New System.Drawing.Size(102, 20)
        Me.nextBtn.Text = "Next"
        Me.nextBtn.ToolTipText = "Navigate To Next Record"
        '
        'lastBtn
        '
        Me.lastBtn.Image = CType(resources.GetObject("lastBtn.Image"), System.Drawing.Image)
        Me.lastBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lastBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.lastBtn.Name = "lastBtn"
        Me.lastBtn.Size = New System.Drawing.Size(102, 20)
        Me.lastBtn.Text = "Last Record"
        Me.lastBtn.ToolTipText = "Navigate To Last Record"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(102, 6)
        '
        'deleteRowBtn
        '
        Me.deleteRowBtn.Image = CType(resources.GetObject("deleteRowBtn.Image"), System.Drawing.Image)
        Me.deleteRowBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.deleteRowBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.deleteRowBtn.Name = "deleteRowBtn"
        Me.deleteRowBtn.Size = New System.Drawing.Size(102, 20)
        Me.deleteRowBtn.Text = "&Delete Record"
        Me.deleteRowBtn.ToolTipText = "Delete Record"
        '
        'editFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 368)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "editFrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Data"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents homeBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents backBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents nextBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents lastBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents deleteRowBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents updateBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewRecord As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
