<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFeedsSpeedsAxial
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFeedsSpeedsAxial))
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.dgAxial = New System.Windows.Forms.DataGridView()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.chkGlobalTool = New System.Windows.Forms.CheckBox()
        Me.chkGlobalDuty = New System.Windows.Forms.CheckBox()
        Me.chkGlobalMaterial = New System.Windows.Forms.CheckBox()
        CType(Me.dgAxial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDesc
        '
        Me.lblDesc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.Location = New System.Drawing.Point(25, 9)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(306, 141)
        Me.lblDesc.TabIndex = 0
        Me.lblDesc.Text = resources.GetString("lblDesc.Text")
        Me.lblDesc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dgAxial
        '
        Me.dgAxial.AllowUserToAddRows = False
        Me.dgAxial.AllowUserToDeleteRows = False
        Me.dgAxial.AllowUserToResizeColumns = False
        Me.dgAxial.AllowUserToResizeRows = False
        Me.dgAxial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgAxial.Location = New System.Drawing.Point(24, 153)
        Me.dgAxial.MultiSelect = False
        Me.dgAxial.Name = "dgAxial"
        Me.dgAxial.ReadOnly = True
        Me.dgAxial.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgAxial.Size = New System.Drawing.Size(308, 124)
        Me.dgAxial.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(269, 472)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(223, 430)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Location = New System.Drawing.Point(142, 430)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(61, 430)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 5
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.Controls.Add(Me.lblWarning)
        Me.Panel1.Location = New System.Drawing.Point(27, 291)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(274, 53)
        Me.Panel1.TabIndex = 21
        '
        'lblWarning
        '
        Me.lblWarning.Location = New System.Drawing.Point(3, 8)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(266, 45)
        Me.lblWarning.TabIndex = 0
        Me.lblWarning.Text = "WARNING! A value will only be edited globally where it already exists."
        '
        'chkGlobalTool
        '
        Me.chkGlobalTool.AutoSize = True
        Me.chkGlobalTool.Location = New System.Drawing.Point(28, 400)
        Me.chkGlobalTool.Name = "chkGlobalTool"
        Me.chkGlobalTool.Size = New System.Drawing.Size(139, 18)
        Me.chkGlobalTool.TabIndex = 20
        Me.chkGlobalTool.Text = "Change for every Tool?"
        Me.chkGlobalTool.UseVisualStyleBackColor = True
        '
        'chkGlobalDuty
        '
        Me.chkGlobalDuty.AutoSize = True
        Me.chkGlobalDuty.Location = New System.Drawing.Point(28, 376)
        Me.chkGlobalDuty.Name = "chkGlobalDuty"
        Me.chkGlobalDuty.Size = New System.Drawing.Size(185, 18)
        Me.chkGlobalDuty.TabIndex = 18
        Me.chkGlobalDuty.Text = "Change for every Machine Duty?"
        Me.chkGlobalDuty.UseVisualStyleBackColor = True
        '
        'chkGlobalMaterial
        '
        Me.chkGlobalMaterial.AutoSize = True
        Me.chkGlobalMaterial.Location = New System.Drawing.Point(28, 350)
        Me.chkGlobalMaterial.Name = "chkGlobalMaterial"
        Me.chkGlobalMaterial.Size = New System.Drawing.Size(157, 18)
        Me.chkGlobalMaterial.TabIndex = 17
        Me.chkGlobalMaterial.Text = "Change for every Material?"
        Me.chkGlobalMaterial.UseVisualStyleBackColor = True
        '
        'frmFeedsSpeedsAxial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.Text = "End Mill Percentage Buried Table"
        Me.ClientSize = New System.Drawing.Size(352, 501)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkGlobalTool)
        Me.Controls.Add(Me.chkGlobalDuty)
        Me.Controls.Add(Me.chkGlobalMaterial)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgAxial)
        Me.Controls.Add(Me.lblDesc)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFeedsSpeedsAxial"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.dgAxial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents dgAxial As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblWarning As Label
    Friend WithEvents chkGlobalTool As CheckBox
    Friend WithEvents chkGlobalDuty As CheckBox
    Friend WithEvents chkGlobalMaterial As CheckBox
End Class
