<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFeedsSpeedsTool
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
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtToolName = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAction = New System.Windows.Forms.Button()
        Me.chkGlobalMaterial = New System.Windows.Forms.CheckBox()
        Me.chkGlobalDuty = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(20, 9)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(102, 16)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "New Tool Name:"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtToolName
        '
        Me.txtToolName.Location = New System.Drawing.Point(23, 28)
        Me.txtToolName.Name = "txtToolName"
        Me.txtToolName.Size = New System.Drawing.Size(232, 22)
        Me.txtToolName.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCancel.Location = New System.Drawing.Point(69, 116)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAction
        '
        Me.btnAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAction.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAction.Location = New System.Drawing.Point(150, 116)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.Size = New System.Drawing.Size(75, 23)
        Me.btnAction.TabIndex = 3
        Me.btnAction.Text = "Create"
        Me.btnAction.UseVisualStyleBackColor = True
        '
        'chkGlobalMaterial
        '
        Me.chkGlobalMaterial.AutoSize = True
        Me.chkGlobalMaterial.Location = New System.Drawing.Point(23, 56)
        Me.chkGlobalMaterial.Name = "chkGlobalMaterial"
        Me.chkGlobalMaterial.Size = New System.Drawing.Size(159, 20)
        Me.chkGlobalMaterial.TabIndex = 4
        Me.chkGlobalMaterial.Text = "Add for every Material?"
        Me.chkGlobalMaterial.UseVisualStyleBackColor = True
        '
        'chkGlobalDuty
        '
        Me.chkGlobalDuty.AutoSize = True
        Me.chkGlobalDuty.Location = New System.Drawing.Point(23, 82)
        Me.chkGlobalDuty.Name = "chkGlobalDuty"
        Me.chkGlobalDuty.Size = New System.Drawing.Size(193, 20)
        Me.chkGlobalDuty.TabIndex = 5
        Me.chkGlobalDuty.Text = "Add for every Machine Duty?"
        Me.chkGlobalDuty.UseVisualStyleBackColor = True
        '
        'frmFeedsSpeedsTool
        '
        Me.AcceptButton = Me.btnAction
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.Text = "Add Tool"
        Me.ClientSize = New System.Drawing.Size(278, 151)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkGlobalDuty)
        Me.Controls.Add(Me.chkGlobalMaterial)
        Me.Controls.Add(Me.btnAction)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtToolName)
        Me.Controls.Add(Me.lblName)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmFeedsSpeedsTool"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As Label
    Friend WithEvents txtToolName As TextBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnAction As Button
    Friend WithEvents chkGlobalMaterial As CheckBox
    Friend WithEvents chkGlobalDuty As CheckBox
End Class
