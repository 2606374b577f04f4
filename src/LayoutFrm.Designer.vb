<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LayoutFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LayoutFrm))
        Me.DesignBox = New System.Windows.Forms.PictureBox()
        Me.tHandle = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintPrevewToolStripMenuItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditStrip = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddGraphic = New System.Windows.Forms.ToolStripButton()
        Me.AddLabel = New System.Windows.Forms.ToolStripButton()
        Me.BoxBtn = New System.Windows.Forms.ToolStripButton()
        Me.LineBtn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.FontBtn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Snap = New System.Windows.Forms.ToolStripButton()
        Me.LockButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearBtn = New System.Windows.Forms.ToolStripButton()
        Me.AddRecordBtn = New System.Windows.Forms.ToolStripButton()
        Me.UpdateRecordBtn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.homeBtn = New System.Windows.Forms.ToolStripButton()
        Me.backBtn = New System.Windows.Forms.ToolStripButton()
        Me.nextBtn = New System.Windows.Forms.ToolStripButton()
        Me.lastBtn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteObjectBtn = New System.Windows.Forms.ToolStripButton()
        Me.hIndicator = New System.Windows.Forms.PictureBox()
        Me.vIndicator = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.hIndicator2 = New System.Windows.Forms.PictureBox()
        Me.vIndicator2 = New System.Windows.Forms.PictureBox()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        CType(Me.DesignBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.hIndicator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vIndicator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hIndicator2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vIndicator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DesignBox
        '
        Me.DesignBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DesignBox.BackColor = System.Drawing.Color.White
        Me.DesignBox.Location = New System.Drawing.Point(103, 0)
        Me.DesignBox.Name = "DesignBox"
        Me.DesignBox.Size = New System.Drawing.Size(745, 584)
        Me.DesignBox.TabIndex = 20
        Me.DesignBox.TabStop = False
        '
        'tHandle
        '
        Me.tHandle.BackColor = System.Drawing.Color.Black
        Me.tHandle.Location = New System.Drawing.Point(22, 45)
        Me.tHandle.Name = "tHandle"
        Me.tHandle.Size = New System.Drawing.Size(8, 8)
        Me.tHandle.TabIndex = 24
        Me.tHandle.TabStop = False
        Me.tHandle.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(103, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(745, 16)
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(103, 15)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 525)
        Me.PictureBox2.TabIndex = 28
        Me.PictureBox2.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripButton, Me.PrintPrevewToolStripMenuItem, Me.ToolStripSeparator2, Me.EditStrip, Me.ToolStripSeparator4, Me.AddGraphic, Me.AddLabel, Me.BoxBtn, Me.LineBtn, Me.ToolStripSeparator10, Me.FontBtn, Me.ToolStripSeparator8, Me.Snap, Me.LockButton, Me.ToolStripSeparator3, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ClearBtn, Me.AddRecordBtn, Me.UpdateRecordBtn, Me.ToolStripSeparator6, Me.homeBtn, Me.backBtn, Me.nextBtn, Me.lastBtn, Me.ToolStripSeparator5, Me.DeleteObjectBtn})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(103, 584)
        Me.ToolStrip1.TabIndex = 29
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(101, 20)
        Me.PrintToolStripButton.Text = "&Print"
        Me.PrintToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrintToolStripButton.ToolTipText = "Print File"
        '
        'PrintPrevewToolStripMenuItem
        '
        Me.PrintPrevewToolStripMenuItem.Image = CType(resources.GetObject("PrintPrevewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPrevewToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrintPrevewToolStripMenuItem.Name = "PrintPrevewToolStripMenuItem"
        Me.PrintPrevewToolStripMenuItem.Size = New System.Drawing.Size(101, 20)
        Me.PrintPrevewToolStripMenuItem.Text = "Print Prevew"
        Me.PrintPrevewToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(101, 6)
        '
        'EditStrip
        '
        Me.EditStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditStrip.ForeColor = System.Drawing.Color.Black
        Me.EditStrip.Image = CType(resources.GetObject("EditStrip.Image"), System.Drawing.Image)
        Me.EditStrip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EditStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditStrip.Name = "EditStrip"
        Me.EditStrip.Size = New System.Drawing.Size(101, 20)
        Me.EditStrip.Text = "Entry Box"
        Me.EditStrip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(101, 6)
        '
        'AddGraphic
        '
        Me.AddGraphic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddGraphic.ForeColor = System.Drawing.Color.Black
        Me.AddGraphic.Image = CType(resources.GetObject("AddGraphic.Image"), System.Drawing.Image)
        Me.AddGraphic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AddGraphic.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AddGraphic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddGraphic.Margin = New System.Windows.Forms.Padding(0)
        Me.AddGraphic.Name = "AddGraphic"
        Me.AddGraphic.Size = New System.Drawing.Size(101, 20)
        Me.AddGraphic.Text = "Add Clip Art"
        Me.AddGraphic.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AddGraphic.ToolTipText = "Add Clip Art"
        '
        'AddLabel
        '
        Me.AddLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddLabel.ForeColor = System.Drawing.Color.Black
        Me.AddLabel.Image = CType(resources.GetObject("AddLabel.Image"), System.Drawing.Image)
        Me.AddLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AddLabel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AddLabel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.AddLabel.Name = "AddLabel"
        Me.AddLabel.Size = New System.Drawing.Size(101, 20)
        Me.AddLabel.Text = "Create Label"
        Me.AddLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AddLabel.ToolTipText = "Add Column"
        '
        'BoxBtn
        '
        Me.BoxBtn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxBtn.ForeColor = System.Drawing.Color.Black
        Me.BoxBtn.Image = CType(resources.GetObject("BoxBtn.Image"), System.Drawing.Image)
        Me.BoxBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BoxBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BoxBtn.Name = "BoxBtn"
        Me.BoxBtn.Size = New System.Drawing.Size(101, 20)
        Me.BoxBtn.Text = "Draw Box"
        Me.BoxBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LineBtn
        '
        Me.LineBtn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LineBtn.ForeColor = System.Drawing.Color.Black
        Me.LineBtn.Image = CType(resources.GetObject("LineBtn.Image"), System.Drawing.Image)
        Me.LineBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LineBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LineBtn.Name = "LineBtn"
        Me.LineBtn.Size = New System.Drawing.Size(101, 20)
        Me.LineBtn.Text = "Draw Line"
        Me.LineBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(101, 6)
        '
        'FontBtn
        '
        Me.FontBtn.Image = CType(resources.GetObject("FontBtn.Image"), System.Drawing.Image)
        Me.FontBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FontBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FontBtn.Name = "FontBtn"
        Me.FontBtn.Size = New System.Drawing.Size(101, 20)
        Me.FontBtn.Text = "Set Font"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(101, 6)
        '
        'Snap
        '
        Me.Snap.Checked = True
        Me.Snap.CheckOnClick = True
        Me.Snap.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Snap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Snap.ForeColor = System.Drawing.Color.Black
        Me.Snap.Image = CType(resources.GetObject("Snap.Image"), System.Drawing.Image)
        Me.Snap.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Snap.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Snap.Name = "Snap"
        Me.Snap.Size = New System.Drawing.Size(101, 20)
        Me.Snap.Text = "Grid Snap"
        Me.Snap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LockButton
        '
        Me.LockButton.AutoSize = False
        Me.LockButton.Checked = True
        Me.LockButton.CheckOnClick = True
        Me.LockButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LockButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LockButton.ForeColor = System.Drawing.Color.Black
        Me.LockButton.Image = CType(resources.GetObject("LockButton.Image"), System.Drawing.Image)
        Me.LockButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LockButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LockButton.Margin = New System.Windows.Forms.Padding(5, 1, 5, 2)
        Me.LockButton.Name = "LockButton"
        Me.LockButton.Size = New System.Drawing.Size(101, 21)
        Me.LockButton.Text = "Lock Form"
        Me.LockButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(101, 6)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(101, 20)
        Me.ToolStripButton1.Text = "Bring To Front"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(101, 20)
        Me.ToolStripButton2.Text = "Send To Back"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(101, 6)
        '
        'ClearBtn
        '
        Me.ClearBtn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearBtn.ForeColor = System.Drawing.Color.Black
        Me.ClearBtn.Image = CType(resources.GetObject("ClearBtn.Image"), System.Drawing.Image)
        Me.ClearBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ClearBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ClearBtn.Name = "ClearBtn"
        Me.ClearBtn.Size = New System.Drawing.Size(101, 20)
        Me.ClearBtn.Text = "Clear"
        Me.ClearBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AddRecordBtn
        '
        Me.AddRecordBtn.Image = CType(resources.GetObject("AddRecordBtn.Image"), System.Drawing.Image)
        Me.AddRecordBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AddRecordBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddRecordBtn.Name = "AddRecordBtn"
        Me.AddRecordBtn.Size = New System.Drawing.Size(101, 20)
        Me.AddRecordBtn.Text = "Add Record"
        Me.AddRecordBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UpdateRecordBtn
        '
        Me.UpdateRecordBtn.Image = CType(resources.GetObject("UpdateRecordBtn.Image"), System.Drawing.Image)
        Me.UpdateRecordBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UpdateRecordBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UpdateRecordBtn.Name = "UpdateRecordBtn"
        Me.UpdateRecordBtn.Size = New System.Drawing.Size(101, 20)
        Me.UpdateRecordBtn.Text = "Update Record"
        Me.UpdateRecordBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(101, 6)
        '
        'homeBtn
        '
        Me.homeBtn.Image = CType(resources.GetObject("homeBtn.Image"), System.Drawing.Image)
        Me.homeBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.homeBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.homeBtn.Name = "homeBtn"
        Me.homeBtn.Size = New System.Drawing.Size(101, 20)
        Me.homeBtn.Text = "First"
        Me.homeBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.homeBtn.ToolTipText = "Navigate To First Record"
        '
        'backBtn
        '
        Me.backBtn.Image = CType(resources.GetObject("backBtn.Image"), System.Drawing.Image)
        Me.backBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.backBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.backBtn.Name = "backBtn"
        Me.backBtn.Size = New System.Drawing.Size(101, 20)
        Me.backBtn.Text = "Back"
        Me.backBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.backBtn.ToolTipText = "Navigate To Previous Record"
        '
        'nextBtn
        '
        Me.nextBtn.Image = CType(resources.GetObject("nextBtn.Image"), System.Drawing.Image)
        Me.nextBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.nextBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.nextBtn.Name = "nextBtn"
        Me.nextBtn.Size = New System.Drawing.Size(101, 20)
        Me.nextBtn.Text = "Next"
        Me.nextBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.nextBtn.ToolTipText = "Navigate To Next Record"
        '
        'lastBtn
        '
        Me.lastBtn.Image = CType(resources.GetObject("lastBtn.Image"), System.Drawing.Image)
        Me.lastBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lastBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.lastBtn.Name = "lastBtn"
        Me.lastBtn.Size = New System.Drawing.Size(101, 20)
        Me.lastBtn.Text = "Last"
        Me.lastBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lastBtn.ToolTipText = "Navigate To Last Record"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(101, 6)
        '
        'DeleteObjectBtn
        '
        Me.DeleteObjectBtn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteObjectBtn.ForeColor = System.Drawing.Color.Maroon
        Me.DeleteObjectBtn.Image = CType(resources.GetObject("DeleteObjectBtn.Image"), System.Drawing.Image)
        Me.DeleteObjectBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DeleteObjectBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteObjectBtn.Name = "DeleteObjectBtn"
        Me.DeleteObjectBtn.Size = New System.Drawing.Size(101, 20)
        Me.DeleteObjectBtn.Text = "Delete"
        Me.DeleteObjectBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'hIndicator
        '
        Me.hIndicator.BackColor = System.Drawing.Color.Blue
        Me.hIndicator.Location = New System.Drawing.Point(169, 0)
        Me.hIndicator.Name = "hIndicator"
        Me.hIndicator.Size = New System.Drawing.Size(1, 16)
        Me.hIndicator.TabIndex = 30
        Me.hIndicator.TabStop = False
        '
        'vIndicator
        '
        Me.vIndicator.BackColor = System.Drawing.Color.Blue
        Me.vIndicator.Location = New System.Drawing.Point(103, 73)
        Me.vIndicator.Name = "vIndicator"
        Me.vIndicator.Size = New System.Drawing.Size(15, 1)
        Me.vIndicator.TabIndex = 31
        Me.vIndicator.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(103, 562)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(642, 22)
        Me.StatusStrip1.TabIndex = 32
        Me.StatusStrip1.Text = "Status"
        '
        'hIndicator2
        '
        Me.hIndicator2.BackColor = System.Drawing.Color.Blue
        Me.hIndicator2.Location = New System.Drawing.Point(231, 0)
        Me.hIndicator2.Name = "hIndicator2"
        Me.hIndicator2.Size = New System.Drawing.Size(1, 16)
        Me.hIndicator2.TabIndex = 33
        Me.hIndicator2.TabStop = False
        Me.hIndicator2.Visible = False
        '
        'vIndicator2
        '
        Me.vIndicator2.BackColor = System.Drawing.Color.Blue
        Me.vIndicator2.Location = New System.Drawing.Point(103, 90)
        Me.vIndicator2.Name = "vIndicator2"
        Me.vIndicator2.Size = New System.Drawing.Size(15, 1)
        Me.vIndicator2.TabIndex = 34
        Me.vIndicator2.TabStop = False
        Me.vIndicator2.Visible = False
        '
        'LayoutFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(745, 584)
        Me.Controls.Add(Me.hIndicator2)
        Me.Controls.Add(Me.vIndicator2)
        Me.Controls.Add(Me.hIndicator)
        Me.Controls.Add(Me.vIndicator)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.tHandle)
        Me.Controls.Add(Me.DesignBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "LayoutFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form View"
        CType(Me.DesignBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.hIndicator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vIndicator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hIndicator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vIndicator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DesignBox As System.Windows.Forms.PictureBox
    Friend WithEvents tHandle As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditStrip As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AddGraphic As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddRecordBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents UpdateRecordBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents hIndicator As System.Windows.Forms.PictureBox
    Friend WithEvents vIndicator As System.Windows.Forms.PictureBox
    Friend WithEvents homeBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents backBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents nextBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents lastBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintPrevewToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents Snap As System.Windows.Forms.ToolStripButton
    Friend WithEvents ClearBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LockButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents DeleteObjectBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LineBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents hIndicator2 As System.Windows.Forms.PictureBox
    Friend WithEvents vIndicator2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddLabel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BoxBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents FontBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
End Class
