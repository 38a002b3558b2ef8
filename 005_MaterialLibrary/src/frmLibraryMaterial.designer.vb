<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLibraryMaterial
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLibraryMaterial))
        Me.tsmMaterial = New System.Windows.Forms.ToolStrip()
        Me.tsMaterials = New System.Windows.Forms.ToolStripLabel()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsbArchive = New System.Windows.Forms.ToolStripButton()
        Me.tsMatSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFeedsandSpeeds = New System.Windows.Forms.ToolStripButton()
        Me.tsbImport = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSettings = New System.Windows.Forms.ToolStripButton()
        Me.tsbHelp = New System.Windows.Forms.ToolStripButton()
        Me.tsbAbout = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.pdMaterial = New System.Drawing.Printing.PrintDocument()
        Me.scMaterial = New System.Windows.Forms.SplitContainer()
        Me.tvMaterial = New System.Windows.Forms.TreeView()
        Me.cmMaterial = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEditStock = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LabelStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.LabelDesc = New System.Windows.Forms.Label()
        Me.txtMaterialName10 = New System.Windows.Forms.TextBox()
        Me.LabelMaterialName10 = New System.Windows.Forms.Label()
        Me.txtMaterialName9 = New System.Windows.Forms.TextBox()
        Me.LabelMaterialName9 = New System.Windows.Forms.Label()
        Me.txtMaterialName8 = New System.Windows.Forms.TextBox()
        Me.LabelMaterialName8 = New System.Windows.Forms.Label()
        Me.txtMaterialName7 = New System.Windows.Forms.TextBox()
        Me.LabelMaterialName7 = New System.Windows.Forms.Label()
        Me.txtMaterialName6 = New System.Windows.Forms.TextBox()
        Me.LabelMaterialName6 = New System.Windows.Forms.Label()
        Me.txtMaterialName5 = New System.Windows.Forms.TextBox()
        Me.LabelMaterialName5 = New System.Windows.Forms.Label()
        Me.txtSAEName = New System.Windows.Forms.TextBox()
        Me.LabelSAENumber = New System.Windows.Forms.Label()
        Me.txtASTMNumber = New System.Windows.Forms.TextBox()
        Me.LabelASTMNumber = New System.Windows.Forms.Label()
        Me.txtUnifiedNumber = New System.Windows.Forms.TextBox()
        Me.LabelUnifiedNumber = New System.Windows.Forms.Label()
        Me.txtCommonName = New System.Windows.Forms.TextBox()
        Me.LabelCommonName = New System.Windows.Forms.Label()
        Me.LabelMaterialHeader = New System.Windows.Forms.Label()
        Me.tsmMaterial.SuspendLayout()
        CType(Me.scMaterial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMaterial.Panel1.SuspendLayout()
        Me.scMaterial.Panel2.SuspendLayout()
        Me.scMaterial.SuspendLayout()
        Me.cmMaterial.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsmMaterial
        '
        Me.tsmMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsmMaterial.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsMaterials, Me.tsbNew, Me.tsbDelete, Me.tsbArchive, Me.tsMatSep2, Me.tsbFeedsandSpeeds, Me.tsbImport, Me.ToolStripSeparator3, Me.tsbSettings, Me.tsbHelp, Me.tsbAbout, Me.ToolStripSeparator2, Me.tsbClose})
        Me.tsmMaterial.Location = New System.Drawing.Point(0, 0)
        Me.tsmMaterial.Name = "tsmMaterial"
        Me.tsmMaterial.Size = New System.Drawing.Size(755, 25)
        Me.tsmMaterial.TabIndex = 1
        Me.tsmMaterial.Text = "Materials Library"
        '
        'tsMaterials
        '
        Me.tsMaterials.Name = "tsMaterials"
        Me.tsMaterials.Size = New System.Drawing.Size(49, 22)
        Me.tsMaterials.Text = "Materials"
        '
        'tsbNew
        '
        Me.tsbNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbNew.Image = My.Resources.Resources.add_32
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(23, 22)
        Me.tsbNew.Text = "New"
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbDelete.Image = My.Resources.Resources.delete_32
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(23, 22)
        Me.tsbDelete.Text = "Delete"
        '
        'tsbArchive
        '
        Me.tsbArchive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbArchive.Image = My.Resources.Resources.database
        Me.tsbArchive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbArchive.Name = "tsbArchive"
        Me.tsbArchive.Size = New System.Drawing.Size(116, 22)
        Me.tsbArchive.Text = "Install from Archive"
        '
        'tsMatSep2
        '
        Me.tsMatSep2.Name = "tsMatSep2"
        Me.tsMatSep2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbFeedsandSpeeds
        '
        Me.tsbFeedsandSpeeds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbFeedsandSpeeds.Image = My.Resources.Resources.feedsspeeds
        Me.tsbFeedsandSpeeds.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFeedsandSpeeds.Name = "tsbFeedsandSpeeds"
        Me.tsbFeedsandSpeeds.Size = New System.Drawing.Size(119, 22)
        Me.tsbFeedsandSpeeds.Text = " Feeds and Speeds"
        '
        'tsbImport
        '
        Me.tsbImport.Image = My.Resources.Resources.FeedsSpeedsIcon
        Me.tsbImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImport.Name = "tsbImport"
        Me.tsbImport.Size = New System.Drawing.Size(148, 22)
        Me.tsbImport.Text = "Import Feeds and Speeds"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSettings
        '
        Me.tsbSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSettings.Image = My.Resources.Resources.Settings_16x
        Me.tsbSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSettings.Name = "tsbSettings"
        Me.tsbSettings.Size = New System.Drawing.Size(23, 22)
        Me.tsbSettings.Text = "Settings"
        '
        'tsbHelp
        '
        Me.tsbHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHelp.Image = My.Resources.Resources.help
        Me.tsbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHelp.Name = "tsbHelp"
        Me.tsbHelp.Size = New System.Drawing.Size(23, 22)
        Me.tsbHelp.Text = "Help"
        '
        'tsbAbout
        '
        Me.tsbAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAbout.Image = My.Resources.Resources.StatusInformation_16x
        Me.tsbAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAbout.Name = "tsbAbout"
        Me.tsbAbout.Size = New System.Drawing.Size(23, 22)
        Me.tsbAbout.Text = "About"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbClose
        '
        Me.tsbClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbClose.Image = My.Resources.Resources.exit_32
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(56, 22)
        Me.tsbClose.Text = " Close"
        '
        'pdMaterial
        '
        Me.pdMaterial.DocumentName = "Materials_List"
        '
        'scMaterial
        '
        Me.scMaterial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMaterial.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scMaterial.Location = New System.Drawing.Point(0, 25)
        Me.scMaterial.Name = "scMaterial"
        '
        'scMaterial.Panel1
        '
        Me.scMaterial.Panel1.Controls.Add(Me.tvMaterial)
        '
        'scMaterial.Panel2
        '
        Me.scMaterial.Panel2.Controls.Add(Me.StatusStrip1)
        Me.scMaterial.Panel2.Controls.Add(Me.txtDescription)
        Me.scMaterial.Panel2.Controls.Add(Me.LabelDesc)
        Me.scMaterial.Panel2.Controls.Add(Me.txtMaterialName10)
        Me.scMaterial.Panel2.Controls.Add(Me.LabelMaterialName10)
        Me.scMaterial.Panel2.Controls.Add(Me.txtMaterialName9)
        Me.scMaterial.Panel2.Controls.Add(Me.LabelMaterialName9)
        Me.scMaterial.Panel2.Controls.Add(Me.txtMaterialName8)
        Me.scMaterial.Panel2.Controls.Add(Me.LabelMaterialName8)
        Me.scMaterial.Panel2.Controls.Add(Me.txtMaterialName7)
        Me.scMaterial.Panel2.Controls.Add(Me.LabelMaterialName7)
        Me.scMaterial.Panel2.Controls.Add(Me.txtMaterialName6)
        Me.scMaterial.Panel2.Controls.Add(Me.LabelMaterialName6)
        Me.scMaterial.Panel2.Controls.Add(Me.txtMaterialName5)
        Me.scMaterial.Panel2.Controls.Add(Me.LabelMaterialName5)
        Me.scMaterial.Panel2.Controls.Add(Me.txtSAEName)
        Me.scMaterial.Panel2.Controls.Add(Me.LabelSAENumber)
        Me.scMaterial.Panel2.Controls.Add(Me.txtASTMNumber)
        Me.scMaterial.Panel2.Controls.Add(Me.LabelASTMNumber)
        Me.scMaterial.Panel2.Controls.Add(Me.txtUnifiedNumber)
        Me.scMaterial.Panel2.Controls.Add(Me.LabelUnifiedNumber)
        Me.scMaterial.Panel2.Controls.Add(Me.txtCommonName)
        Me.scMaterial.Panel2.Controls.Add(Me.LabelCommonName)
        Me.scMaterial.Panel2.Controls.Add(Me.LabelMaterialHeader)
        Me.scMaterial.Panel2.Enabled = False
        Me.scMaterial.Size = New System.Drawing.Size(755, 372)
        Me.scMaterial.SplitterDistance = 219
        Me.scMaterial.TabIndex = 2
        '
        'tvMaterial
        '
        Me.tvMaterial.ContextMenuStrip = Me.cmMaterial
        Me.tvMaterial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMaterial.HideSelection = False
        Me.tvMaterial.HotTracking = True
        Me.tvMaterial.Location = New System.Drawing.Point(0, 0)
        Me.tvMaterial.Name = "tvMaterial"
        Me.tvMaterial.Size = New System.Drawing.Size(219, 372)
        Me.tvMaterial.TabIndex = 0
        '
        'cmMaterial
        '
        Me.cmMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmMaterial.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAdd, Me.tsmEdit, Me.tsmDelete, Me.tsmEditStock})
        Me.cmMaterial.Name = "cmMaterial"
        Me.cmMaterial.Size = New System.Drawing.Size(181, 114)
        '
        'tsmAdd
        '
        Me.tsmAdd.Name = "tsmAdd"
        Me.tsmAdd.Size = New System.Drawing.Size(180, 22)
        Me.tsmAdd.Text = "&Add Material"
        '
        'tsmEdit
        '
        Me.tsmEdit.Name = "tsmEdit"
        Me.tsmEdit.Size = New System.Drawing.Size(180, 22)
        Me.tsmEdit.Text = "&Edit Material"
        '
        'tsmDelete
        '
        Me.tsmDelete.Name = "tsmDelete"
        Me.tsmDelete.Size = New System.Drawing.Size(180, 22)
        Me.tsmDelete.Text = "&Delete Material"
        '
        'tsmEditStock
        '
        Me.tsmEditStock.Name = "tsmEditStock"
        Me.tsmEditStock.Size = New System.Drawing.Size(180, 22)
        Me.tsmEditStock.Text = "Edit Stock"
        Me.tsmEditStock.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LabelStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 350)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(532, 22)
        Me.StatusStrip1.TabIndex = 23
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LabelStatus
        '
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(0, 17)
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(56, 299)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.Size = New System.Drawing.Size(430, 20)
        Me.txtDescription.TabIndex = 22
        '
        'LabelDesc
        '
        Me.LabelDesc.AutoSize = True
        Me.LabelDesc.Location = New System.Drawing.Point(53, 282)
        Me.LabelDesc.Name = "LabelDesc"
        Me.LabelDesc.Size = New System.Drawing.Size(61, 14)
        Me.LabelDesc.TabIndex = 21
        Me.LabelDesc.Text = "Description"
        '
        'txtMaterialName10
        '
        Me.txtMaterialName10.Location = New System.Drawing.Point(289, 259)
        Me.txtMaterialName10.Name = "txtMaterialName10"
        Me.txtMaterialName10.ReadOnly = True
        Me.txtMaterialName10.Size = New System.Drawing.Size(197, 20)
        Me.txtMaterialName10.TabIndex = 20
        '
        'LabelMaterialName10
        '
        Me.LabelMaterialName10.AutoSize = True
        Me.LabelMaterialName10.Location = New System.Drawing.Point(286, 242)
        Me.LabelMaterialName10.Name = "LabelMaterialName10"
        Me.LabelMaterialName10.Size = New System.Drawing.Size(89, 14)
        Me.LabelMaterialName10.TabIndex = 19
        Me.LabelMaterialName10.Text = "Material Name 10"
        '
        'txtMaterialName9
        '
        Me.txtMaterialName9.Location = New System.Drawing.Point(289, 219)
        Me.txtMaterialName9.Name = "txtMaterialName9"
        Me.txtMaterialName9.ReadOnly = True
        Me.txtMaterialName9.Size = New System.Drawing.Size(197, 20)
        Me.txtMaterialName9.TabIndex = 18
        '
        'LabelMaterialName9
        '
        Me.LabelMaterialName9.AutoSize = True
        Me.LabelMaterialName9.Location = New System.Drawing.Point(286, 202)
        Me.LabelMaterialName9.Name = "LabelMaterialName9"
        Me.LabelMaterialName9.Size = New System.Drawing.Size(83, 14)
        Me.LabelMaterialName9.TabIndex = 17
        Me.LabelMaterialName9.Text = "Material Name 9"
        '
        'txtMaterialName8
        '
        Me.txtMaterialName8.Location = New System.Drawing.Point(289, 179)
        Me.txtMaterialName8.Name = "txtMaterialName8"
        Me.txtMaterialName8.ReadOnly = True
        Me.txtMaterialName8.Size = New System.Drawing.Size(197, 20)
        Me.txtMaterialName8.TabIndex = 16
        '
        'LabelMaterialName8
        '
        Me.LabelMaterialName8.AutoSize = True
        Me.LabelMaterialName8.Location = New System.Drawing.Point(286, 162)
        Me.LabelMaterialName8.Name = "LabelMaterialName8"
        Me.LabelMaterialName8.Size = New System.Drawing.Size(83, 14)
        Me.LabelMaterialName8.TabIndex = 15
        Me.LabelMaterialName8.Text = "Material Name 8"
        '
        'txtMaterialName7
        '
        Me.txtMaterialName7.Location = New System.Drawing.Point(289, 139)
        Me.txtMaterialName7.Name = "txtMaterialName7"
        Me.txtMaterialName7.ReadOnly = True
        Me.txtMaterialName7.Size = New System.Drawing.Size(197, 20)
        Me.txtMaterialName7.TabIndex = 14
        '
        'LabelMaterialName7
        '
        Me.LabelMaterialName7.AutoSize = True
        Me.LabelMaterialName7.Location = New System.Drawing.Point(286, 122)
        Me.LabelMaterialName7.Name = "LabelMaterialName7"
        Me.LabelMaterialName7.Size = New System.Drawing.Size(83, 14)
        Me.LabelMaterialName7.TabIndex = 13
        Me.LabelMaterialName7.Text = "Material Name 7"
        '
        'txtMaterialName6
        '
        Me.txtMaterialName6.Location = New System.Drawing.Point(289, 99)
        Me.txtMaterialName6.Name = "txtMaterialName6"
        Me.txtMaterialName6.ReadOnly = True
        Me.txtMaterialName6.Size = New System.Drawing.Size(197, 20)
        Me.txtMaterialName6.TabIndex = 12
        '
        'LabelMaterialName6
        '
        Me.LabelMaterialName6.AutoSize = True
        Me.LabelMaterialName6.Location = New System.Drawing.Point(286, 82)
        Me.LabelMaterialName6.Name = "LabelMaterialName6"
        Me.LabelMaterialName6.Size = New System.Drawing.Size(83, 14)
        Me.LabelMaterialName6.TabIndex = 11
        Me.LabelMaterialName6.Text = "Material Name 6"
        '
        'txtMaterialName5
        '
        Me.txtMaterialName5.Location = New System.Drawing.Point(56, 259)
        Me.txtMaterialName5.Name = "txtMaterialName5"
        Me.txtMaterialName5.ReadOnly = True
        Me.txtMaterialName5.Size = New System.Drawing.Size(197, 20)
        Me.txtMaterialName5.TabIndex = 10
        '
        'LabelMaterialName5
        '
        Me.LabelMaterialName5.AutoSize = True
        Me.LabelMaterialName5.Location = New System.Drawing.Point(53, 242)
        Me.LabelMaterialName5.Name = "LabelMaterialName5"
        Me.LabelMaterialName5.Size = New System.Drawing.Size(83, 14)
        Me.LabelMaterialName5.TabIndex = 9
        Me.LabelMaterialName5.Text = "Material Name 5"
        '
        'txtSAEName
        '
        Me.txtSAEName.Location = New System.Drawing.Point(56, 219)
        Me.txtSAEName.Name = "txtSAEName"
        Me.txtSAEName.ReadOnly = True
        Me.txtSAEName.Size = New System.Drawing.Size(197, 20)
        Me.txtSAEName.TabIndex = 8
        '
        'LabelSAENumber
        '
        Me.LabelSAENumber.AutoSize = True
        Me.LabelSAENumber.Location = New System.Drawing.Point(53, 202)
        Me.LabelSAENumber.Name = "LabelSAENumber"
        Me.LabelSAENumber.Size = New System.Drawing.Size(58, 14)
        Me.LabelSAENumber.TabIndex = 7
        Me.LabelSAENumber.Text = "SAE Name"
        '
        'txtASTMNumber
        '
        Me.txtASTMNumber.Location = New System.Drawing.Point(56, 179)
        Me.txtASTMNumber.Name = "txtASTMNumber"
        Me.txtASTMNumber.ReadOnly = True
        Me.txtASTMNumber.Size = New System.Drawing.Size(197, 20)
        Me.txtASTMNumber.TabIndex = 6
        '
        'LabelASTMNumber
        '
        Me.LabelASTMNumber.AutoSize = True
        Me.LabelASTMNumber.Location = New System.Drawing.Point(53, 162)
        Me.LabelASTMNumber.Name = "LabelASTMNumber"
        Me.LabelASTMNumber.Size = New System.Drawing.Size(76, 14)
        Me.LabelASTMNumber.TabIndex = 5
        Me.LabelASTMNumber.Text = "ASTM Number"
        '
        'txtUnifiedNumber
        '
        Me.txtUnifiedNumber.Location = New System.Drawing.Point(56, 139)
        Me.txtUnifiedNumber.Name = "txtUnifiedNumber"
        Me.txtUnifiedNumber.ReadOnly = True
        Me.txtUnifiedNumber.Size = New System.Drawing.Size(197, 20)
        Me.txtUnifiedNumber.TabIndex = 4
        '
        'LabelUnifiedNumber
        '
        Me.LabelUnifiedNumber.AutoSize = True
        Me.LabelUnifiedNumber.Location = New System.Drawing.Point(53, 122)
        Me.LabelUnifiedNumber.Name = "LabelUnifiedNumber"
        Me.LabelUnifiedNumber.Size = New System.Drawing.Size(80, 14)
        Me.LabelUnifiedNumber.TabIndex = 3
        Me.LabelUnifiedNumber.Text = "Unified Number"
        '
        'txtCommonName
        '
        Me.txtCommonName.Location = New System.Drawing.Point(56, 99)
        Me.txtCommonName.Name = "txtCommonName"
        Me.txtCommonName.ReadOnly = True
        Me.txtCommonName.Size = New System.Drawing.Size(197, 20)
        Me.txtCommonName.TabIndex = 2
        '
        'LabelCommonName
        '
        Me.LabelCommonName.AutoSize = True
        Me.LabelCommonName.Location = New System.Drawing.Point(53, 82)
        Me.LabelCommonName.Name = "LabelCommonName"
        Me.LabelCommonName.Size = New System.Drawing.Size(78, 14)
        Me.LabelCommonName.TabIndex = 1
        Me.LabelCommonName.Text = "Common Name"
        '
        'LabelMaterialHeader
        '
        Me.LabelMaterialHeader.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMaterialHeader.Location = New System.Drawing.Point(3, 11)
        Me.LabelMaterialHeader.Name = "LabelMaterialHeader"
        Me.LabelMaterialHeader.Size = New System.Drawing.Size(526, 28)
        Me.LabelMaterialHeader.TabIndex = 0
        Me.LabelMaterialHeader.Text = "Material Name:"
        Me.LabelMaterialHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmLibraryMaterial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(755, 397)
        Me.Controls.Add(Me.scMaterial)
        Me.Controls.Add(Me.tsmMaterial)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmLibraryMaterial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "VelveVel - Material Library"
        Me.tsmMaterial.ResumeLayout(False)
        Me.tsmMaterial.PerformLayout()
        Me.scMaterial.Panel1.ResumeLayout(False)
        Me.scMaterial.Panel2.ResumeLayout(False)
        Me.scMaterial.Panel2.PerformLayout()
        CType(Me.scMaterial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMaterial.ResumeLayout(False)
        Me.cmMaterial.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tsmMaterial As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsMatSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFeedsandSpeeds As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pdMaterial As System.Drawing.Printing.PrintDocument
    Friend WithEvents scMaterial As System.Windows.Forms.SplitContainer
    Friend WithEvents tvMaterial As System.Windows.Forms.TreeView
    Friend WithEvents LabelMaterialHeader As System.Windows.Forms.Label
    Friend WithEvents txtCommonName As System.Windows.Forms.TextBox
    Friend WithEvents LabelCommonName As System.Windows.Forms.Label
    Friend WithEvents txtSAEName As System.Windows.Forms.TextBox
    Friend WithEvents LabelSAENumber As System.Windows.Forms.Label
    Friend WithEvents txtASTMNumber As System.Windows.Forms.TextBox
    Friend WithEvents LabelASTMNumber As System.Windows.Forms.Label
    Friend WithEvents txtUnifiedNumber As System.Windows.Forms.TextBox
    Friend WithEvents LabelUnifiedNumber As System.Windows.Forms.Label
    Friend WithEvents txtMaterialName5 As System.Windows.Forms.TextBox
    Friend WithEvents LabelMaterialName5 As System.Windows.Forms.Label
    Friend WithEvents txtMaterialName10 As System.Windows.Forms.TextBox
    Friend WithEvents LabelMaterialName10 As System.Windows.Forms.Label
    Friend WithEvents txtMaterialName9 As System.Windows.Forms.TextBox
    Friend WithEvents LabelMaterialName9 As System.Windows.Forms.Label
    Friend WithEvents txtMaterialName8 As System.Windows.Forms.TextBox
    Friend WithEvents LabelMaterialName8 As System.Windows.Forms.Label
    Friend WithEvents txtMaterialName7 As System.Windows.Forms.TextBox
    Friend WithEvents LabelMaterialName7 As System.Windows.Forms.Label
    Friend WithEvents txtMaterialName6 As System.Windows.Forms.TextBox
    Friend WithEvents LabelMaterialName6 As System.Windows.Forms.Label
    Friend WithEvents cmMaterial As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEditStock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents LabelDesc As System.Windows.Forms.Label
    Friend WithEvents tsbHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbArchive As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsMaterials As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LabelStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbAbout As System.Windows.Forms.ToolStripButton

End Class
