<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmFeedsSpeeds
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFeedsSpeeds))
        Me.lblMaterial = New System.Windows.Forms.Label()
        Me.cboMaterial = New System.Windows.Forms.ComboBox()
        Me.lblDuty = New System.Windows.Forms.Label()
        Me.cboDuty = New System.Windows.Forms.ComboBox()
        Me.lblOperation = New System.Windows.Forms.Label()
        Me.cboOperation = New System.Windows.Forms.ComboBox()
        Me.lblTool = New System.Windows.Forms.Label()
        Me.cboTool = New System.Windows.Forms.ComboBox()
        Me.dgSpeedsFeeds = New System.Windows.Forms.DataGridView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnAxial = New System.Windows.Forms.Button()
        Me.btnGlobalChange = New System.Windows.Forms.Button()
        Me.btnNewDuty = New System.Windows.Forms.Button()
        Me.btnAddTool = New System.Windows.Forms.Button()
        Me.btnDeleteTool = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgSpeedsFeeds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMaterial
        '
        Me.lblMaterial.AutoSize = True
        Me.lblMaterial.Location = New System.Drawing.Point(12, 12)
        Me.lblMaterial.Name = "lblMaterial"
        Me.lblMaterial.Size = New System.Drawing.Size(80, 14)
        Me.lblMaterial.TabIndex = 0
        Me.lblMaterial.Text = "Material"
        '
        'cboMaterial
        '
        Me.cboMaterial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMaterial.FormattingEnabled = True
        Me.cboMaterial.Location = New System.Drawing.Point(12, 29)
        Me.cboMaterial.Name = "cboMaterial"
        Me.cboMaterial.Size = New System.Drawing.Size(280, 22)
        Me.cboMaterial.TabIndex = 1
        '
        'lblDuty
        '
        Me.lblDuty.AutoSize = True
        Me.lblDuty.Location = New System.Drawing.Point(312, 12)
        Me.lblDuty.Name = "lblDuty"
        Me.lblDuty.Size = New System.Drawing.Size(80, 14)
        Me.lblDuty.TabIndex = 2
        Me.lblDuty.Text = "Machine Duty"
        '
        'cboDuty
        '
        Me.cboDuty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDuty.FormattingEnabled = True
        Me.cboDuty.Location = New System.Drawing.Point(312, 29)
        Me.cboDuty.Name = "cboDuty"
        Me.cboDuty.Size = New System.Drawing.Size(280, 22)
        Me.cboDuty.TabIndex = 3
        '
        'lblOperation
        '
        Me.lblOperation.AutoSize = True
        Me.lblOperation.Location = New System.Drawing.Point(12, 58)
        Me.lblOperation.Name = "lblOperation"
        Me.lblOperation.Size = New System.Drawing.Size(80, 14)
        Me.lblOperation.TabIndex = 4
        Me.lblOperation.Text = "Operation"
        '
        'cboOperation
        '
        Me.cboOperation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperation.FormattingEnabled = True
        Me.cboOperation.Location = New System.Drawing.Point(12, 75)
        Me.cboOperation.Name = "cboOperation"
        Me.cboOperation.Size = New System.Drawing.Size(280, 22)
        Me.cboOperation.TabIndex = 5
        '
        'lblTool
        '
        Me.lblTool.AutoSize = True
        Me.lblTool.Location = New System.Drawing.Point(312, 58)
        Me.lblTool.Name = "lblTool"
        Me.lblTool.Size = New System.Drawing.Size(80, 14)
        Me.lblTool.TabIndex = 6
        Me.lblTool.Text = "Tool"
        '
        'cboTool
        '
        Me.cboTool.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTool.FormattingEnabled = True
        Me.cboTool.Location = New System.Drawing.Point(312, 75)
        Me.cboTool.Name = "cboTool"
        Me.cboTool.Size = New System.Drawing.Size(280, 22)
        Me.cboTool.TabIndex = 7
        '
        'dgSpeedsFeeds
        '
        Me.dgSpeedsFeeds.AllowUserToAddRows = False
        Me.dgSpeedsFeeds.AllowUserToDeleteRows = False
        Me.dgSpeedsFeeds.AllowUserToResizeRows = False
        Me.dgSpeedsFeeds.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgSpeedsFeeds.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSpeedsFeeds.DefaultCellStyle.Format = "G10"
        Me.dgSpeedsFeeds.Location = New System.Drawing.Point(12, 108)
        Me.dgSpeedsFeeds.MultiSelect = False
        Me.dgSpeedsFeeds.Name = "dgSpeedsFeeds"
        Me.dgSpeedsFeeds.RowHeadersVisible = False
        Me.dgSpeedsFeeds.Size = New System.Drawing.Size(606, 120)
        Me.dgSpeedsFeeds.TabIndex = 8
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(12, 240)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(84, 23)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnAxial
        '
        Me.btnAxial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAxial.Location = New System.Drawing.Point(100, 240)
        Me.btnAxial.Name = "btnAxial"
        Me.btnAxial.Size = New System.Drawing.Size(84, 23)
        Me.btnAxial.TabIndex = 10
        Me.btnAxial.Text = "Axial Depth"
        Me.btnAxial.UseVisualStyleBackColor = True
        '
        'btnGlobalChange
        '
        Me.btnGlobalChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGlobalChange.Location = New System.Drawing.Point(188, 240)
        Me.btnGlobalChange.Name = "btnGlobalChange"
        Me.btnGlobalChange.Size = New System.Drawing.Size(84, 23)
        Me.btnGlobalChange.TabIndex = 11
        Me.btnGlobalChange.Text = "Global Change"
        Me.btnGlobalChange.UseVisualStyleBackColor = True
        '
        'btnNewDuty
        '
        Me.btnNewDuty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewDuty.Location = New System.Drawing.Point(276, 240)
        Me.btnNewDuty.Name = "btnNewDuty"
        Me.btnNewDuty.Size = New System.Drawing.Size(84, 23)
        Me.btnNewDuty.TabIndex = 12
        Me.btnNewDuty.Text = "New Duty"
        Me.btnNewDuty.UseVisualStyleBackColor = True
        '
        'btnAddTool
        '
        Me.btnAddTool.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddTool.Location = New System.Drawing.Point(364, 240)
        Me.btnAddTool.Name = "btnAddTool"
        Me.btnAddTool.Size = New System.Drawing.Size(84, 23)
        Me.btnAddTool.TabIndex = 13
        Me.btnAddTool.Text = "Add Tool"
        Me.btnAddTool.UseVisualStyleBackColor = True
        '
        'btnDeleteTool
        '
        Me.btnDeleteTool.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteTool.Location = New System.Drawing.Point(452, 240)
        Me.btnDeleteTool.Name = "btnDeleteTool"
        Me.btnDeleteTool.Size = New System.Drawing.Size(84, 23)
        Me.btnDeleteTool.TabIndex = 14
        Me.btnDeleteTool.Text = "Delete Tool"
        Me.btnDeleteTool.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(540, 240)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(84, 23)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmFeedsSpeeds
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(630, 275)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDeleteTool)
        Me.Controls.Add(Me.btnAddTool)
        Me.Controls.Add(Me.btnNewDuty)
        Me.Controls.Add(Me.btnGlobalChange)
        Me.Controls.Add(Me.btnAxial)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.dgSpeedsFeeds)
        Me.Controls.Add(Me.lblTool)
        Me.Controls.Add(Me.cboTool)
        Me.Controls.Add(Me.lblOperation)
        Me.Controls.Add(Me.cboOperation)
        Me.Controls.Add(Me.lblDuty)
        Me.Controls.Add(Me.cboDuty)
        Me.Controls.Add(Me.lblMaterial)
        Me.Controls.Add(Me.cboMaterial)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(646, 314)
        Me.Name = "frmFeedsSpeeds"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Feeds and Speeds"
        CType(Me.dgSpeedsFeeds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMaterial As Label
    Friend WithEvents cboMaterial As ComboBox
    Friend WithEvents lblDuty As Label
    Friend WithEvents cboDuty As ComboBox
    Friend WithEvents lblOperation As Label
    Friend WithEvents cboOperation As ComboBox
    Friend WithEvents lblTool As Label
    Friend WithEvents cboTool As ComboBox
    Friend WithEvents dgSpeedsFeeds As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As Button
    Friend WithEvents btnAxial As Button
    Friend WithEvents btnGlobalChange As Button
    Friend WithEvents btnNewDuty As Button
    Friend WithEvents btnAddTool As Button
    Friend WithEvents btnDeleteTool As Button
    Friend WithEvents btnClose As Button
End Class
