<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFeedsSpeedsGlobalChange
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
        Me.chkGlobalDuty = New System.Windows.Forms.CheckBox()
        Me.chkGlobalMaterial = New System.Windows.Forms.CheckBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chkGlobalTool = New System.Windows.Forms.CheckBox()
        Me.chkGlobalOp = New System.Windows.Forms.CheckBox()
        Me.gbSpeed = New System.Windows.Forms.GroupBox()
        Me.nudChangeSpeed = New System.Windows.Forms.NumericUpDown()
        Me.btnDownSpeed = New System.Windows.Forms.Button()
        Me.btnUpSpeed = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.gbFeed = New System.Windows.Forms.GroupBox()
        Me.nudChangeFeed = New System.Windows.Forms.NumericUpDown()
        Me.btnDownFeed = New System.Windows.Forms.Button()
        Me.btnUpFeed = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.gbSpeed.SuspendLayout()
        CType(Me.nudChangeSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFeed.SuspendLayout()
        CType(Me.nudChangeFeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkGlobalDuty
        '
        Me.chkGlobalDuty.AutoSize = True
        Me.chkGlobalDuty.Location = New System.Drawing.Point(14, 98)
        Me.chkGlobalDuty.Name = "chkGlobalDuty"
        Me.chkGlobalDuty.Size = New System.Drawing.Size(182, 17)
        Me.chkGlobalDuty.TabIndex = 11
        Me.chkGlobalDuty.Text = "Change for every Machine Duty?"
        Me.chkGlobalDuty.UseVisualStyleBackColor = True
        '
        'chkGlobalMaterial
        '
        Me.chkGlobalMaterial.AutoSize = True
        Me.chkGlobalMaterial.Location = New System.Drawing.Point(14, 72)
        Me.chkGlobalMaterial.Name = "chkGlobalMaterial"
        Me.chkGlobalMaterial.Size = New System.Drawing.Size(153, 17)
        Me.chkGlobalMaterial.TabIndex = 10
        Me.chkGlobalMaterial.Text = "Change for every Material?"
        Me.chkGlobalMaterial.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUpdate.Location = New System.Drawing.Point(155, 329)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 9
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCancel.Location = New System.Drawing.Point(74, 329)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkGlobalTool
        '
        Me.chkGlobalTool.AutoSize = True
        Me.chkGlobalTool.Location = New System.Drawing.Point(14, 147)
        Me.chkGlobalTool.Name = "chkGlobalTool"
        Me.chkGlobalTool.Size = New System.Drawing.Size(137, 17)
        Me.chkGlobalTool.TabIndex = 13
        Me.chkGlobalTool.Text = "Change for every Tool?"
        Me.chkGlobalTool.UseVisualStyleBackColor = True
        '
        'chkGlobalOp
        '
        Me.chkGlobalOp.AutoSize = True
        Me.chkGlobalOp.Location = New System.Drawing.Point(14, 121)
        Me.chkGlobalOp.Name = "chkGlobalOp"
        Me.chkGlobalOp.Size = New System.Drawing.Size(162, 17)
        Me.chkGlobalOp.TabIndex = 12
        Me.chkGlobalOp.Text = "Change for every Operation?"
        Me.chkGlobalOp.UseVisualStyleBackColor = True
        '
        'gbSpeed
        '
        Me.gbSpeed.Controls.Add(Me.nudChangeSpeed)
        Me.gbSpeed.Controls.Add(Me.btnDownSpeed)
        Me.gbSpeed.Controls.Add(Me.btnUpSpeed)
        Me.gbSpeed.Controls.Add(Me.Label5)
        Me.gbSpeed.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbSpeed.Location = New System.Drawing.Point(14, 170)
        Me.gbSpeed.Name = "gbSpeed"
        Me.gbSpeed.Size = New System.Drawing.Size(273, 64)
        Me.gbSpeed.TabIndex = 14
        Me.gbSpeed.TabStop = False
        Me.gbSpeed.Text = "Speed"
        '
        'nudChangeSpeed
        '
        Me.nudChangeSpeed.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudChangeSpeed.Location = New System.Drawing.Point(168, 25)
        Me.nudChangeSpeed.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudChangeSpeed.Minimum = New Decimal(New Integer() {99, 0, 0, -2147483648})
        Me.nudChangeSpeed.Name = "nudChangeSpeed"
        Me.nudChangeSpeed.Size = New System.Drawing.Size(78, 25)
        Me.nudChangeSpeed.TabIndex = 9
        Me.nudChangeSpeed.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'btnDownSpeed
        '
        Me.btnDownSpeed.Image = My.Resources.Resources.arrow_down
        Me.btnDownSpeed.Location = New System.Drawing.Point(110, 21)
        Me.btnDownSpeed.Name = "btnDownSpeed"
        Me.btnDownSpeed.Size = New System.Drawing.Size(34, 34)
        Me.btnDownSpeed.TabIndex = 5
        Me.btnDownSpeed.UseVisualStyleBackColor = True
        '
        'btnUpSpeed
        '
        Me.btnUpSpeed.Image = My.Resources.Resources.arrow_up
        Me.btnUpSpeed.Location = New System.Drawing.Point(77, 21)
        Me.btnUpSpeed.Name = "btnUpSpeed"
        Me.btnUpSpeed.Size = New System.Drawing.Size(34, 34)
        Me.btnUpSpeed.TabIndex = 4
        Me.btnUpSpeed.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(246, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 18)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "%"
        '
        'gbFeed
        '
        Me.gbFeed.Controls.Add(Me.nudChangeFeed)
        Me.gbFeed.Controls.Add(Me.btnDownFeed)
        Me.gbFeed.Controls.Add(Me.btnUpFeed)
        Me.gbFeed.Controls.Add(Me.Label1)
        Me.gbFeed.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbFeed.Location = New System.Drawing.Point(14, 240)
        Me.gbFeed.Name = "gbFeed"
        Me.gbFeed.Size = New System.Drawing.Size(273, 64)
        Me.gbFeed.TabIndex = 15
        Me.gbFeed.TabStop = False
        Me.gbFeed.Text = "Feed"
        '
        'nudChangeFeed
        '
        Me.nudChangeFeed.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudChangeFeed.Location = New System.Drawing.Point(168, 23)
        Me.nudChangeFeed.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudChangeFeed.Minimum = New Decimal(New Integer() {99, 0, 0, -2147483648})
        Me.nudChangeFeed.Name = "nudChangeFeed"
        Me.nudChangeFeed.Size = New System.Drawing.Size(78, 25)
        Me.nudChangeFeed.TabIndex = 9
        Me.nudChangeFeed.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'btnDownFeed
        '
        Me.btnDownFeed.Image = My.Resources.Resources.arrow_down
        Me.btnDownFeed.Location = New System.Drawing.Point(110, 19)
        Me.btnDownFeed.Name = "btnDownFeed"
        Me.btnDownFeed.Size = New System.Drawing.Size(34, 34)
        Me.btnDownFeed.TabIndex = 5
        Me.btnDownFeed.UseVisualStyleBackColor = True
        '
        'btnUpFeed
        '
        Me.btnUpFeed.Image = My.Resources.Resources.arrow_up
        Me.btnUpFeed.Location = New System.Drawing.Point(77, 19)
        Me.btnUpFeed.Name = "btnUpFeed"
        Me.btnUpFeed.Size = New System.Drawing.Size(34, 34)
        Me.btnUpFeed.TabIndex = 4
        Me.btnUpFeed.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(246, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "%"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.Controls.Add(Me.lblWarning)
        Me.Panel1.Location = New System.Drawing.Point(13, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(274, 53)
        Me.Panel1.TabIndex = 16
        '
        'lblWarning
        '
        Me.lblWarning.Location = New System.Drawing.Point(3, 8)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(266, 45)
        Me.lblWarning.TabIndex = 0
        Me.lblWarning.Text = "WARNING! Changes made here can affect the entire database. Please ensure you know " &
    "what you are doing before making changes."
        '
        'frmFeedsSpeedsGlobalChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(297, 364)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.gbFeed)
        Me.Controls.Add(Me.gbSpeed)
        Me.Controls.Add(Me.chkGlobalTool)
        Me.Controls.Add(Me.chkGlobalOp)
        Me.Controls.Add(Me.chkGlobalDuty)
        Me.Controls.Add(Me.chkGlobalMaterial)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "frmFeedsSpeedsGlobalChange"
        Me.ShowIcon = False
        Me.Text = "Change Feeds/Speeds Globally"
        Me.gbSpeed.ResumeLayout(False)
        Me.gbSpeed.PerformLayout()
        CType(Me.nudChangeSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFeed.ResumeLayout(False)
        Me.gbFeed.PerformLayout()
        CType(Me.nudChangeFeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkGlobalDuty As CheckBox
    Friend WithEvents chkGlobalMaterial As CheckBox
    Friend WithEvents btnUpdate As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents chkGlobalTool As CheckBox
    Friend WithEvents chkGlobalOp As CheckBox
    Friend WithEvents gbSpeed As GroupBox
    Friend WithEvents nudChangeSpeed As NumericUpDown
    Friend WithEvents btnDownSpeed As Button
    Friend WithEvents btnUpSpeed As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents gbFeed As GroupBox
    Friend WithEvents nudChangeFeed As NumericUpDown
    Friend WithEvents btnDownFeed As Button
    Friend WithEvents btnUpFeed As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblWarning As Label
End Class
