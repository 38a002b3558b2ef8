<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLibraryMaterialAdd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLibraryMaterialAdd))
        Me.LabelClass = New System.Windows.Forms.Label()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.LabelCommonName = New System.Windows.Forms.Label()
        Me.txtCommonName = New System.Windows.Forms.TextBox()
        Me.LabelUnifiedNumber = New System.Windows.Forms.Label()
        Me.txtUnifiedNumber = New System.Windows.Forms.TextBox()
        Me.LabelASTMNumber = New System.Windows.Forms.Label()
        Me.txtASTMNumber = New System.Windows.Forms.TextBox()
        Me.LabelSAENumber = New System.Windows.Forms.Label()
        Me.txtSAEName = New System.Windows.Forms.TextBox()
        Me.LabelMaterialName5 = New System.Windows.Forms.Label()
        Me.txtMaterialName5 = New System.Windows.Forms.TextBox()
        Me.LabelMaterialName6 = New System.Windows.Forms.Label()
        Me.txtMaterialName6 = New System.Windows.Forms.TextBox()
        Me.LabelMaterialName7 = New System.Windows.Forms.Label()
        Me.txtMaterialName7 = New System.Windows.Forms.TextBox()
        Me.LabelMaterialName8 = New System.Windows.Forms.Label()
        Me.txtMaterialName8 = New System.Windows.Forms.TextBox()
        Me.LabelMaterialName9 = New System.Windows.Forms.Label()
        Me.txtMaterialName9 = New System.Windows.Forms.TextBox()
        Me.LabelMaterialName10 = New System.Windows.Forms.Label()
        Me.txtMaterialName10 = New System.Windows.Forms.TextBox()
        Me.LabelDesc = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelClass
        '
        Me.LabelClass.AutoSize = True
        Me.LabelClass.Location = New System.Drawing.Point(12, 18)
        Me.LabelClass.Name = "LabelClass"
        Me.LabelClass.Size = New System.Drawing.Size(110, 14)
        Me.LabelClass.TabIndex = 0
        Me.LabelClass.Text = "Material Class"
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.Location = New System.Drawing.Point(130, 15)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(270, 20)
        Me.cboClass.TabIndex = 1
        '
        'LabelCommonName
        '
        Me.LabelCommonName.AutoSize = True
        Me.LabelCommonName.Location = New System.Drawing.Point(12, 45)
        Me.LabelCommonName.Name = "LabelCommonName"
        Me.LabelCommonName.Size = New System.Drawing.Size(110, 14)
        Me.LabelCommonName.TabIndex = 2
        Me.LabelCommonName.Text = "Common Name"
        '
        'txtCommonName
        '
        Me.txtCommonName.Location = New System.Drawing.Point(130, 42)
        Me.txtCommonName.Name = "txtCommonName"
        Me.txtCommonName.Size = New System.Drawing.Size(270, 20)
        Me.txtCommonName.TabIndex = 3
        '
        'LabelUnifiedNumber
        '
        Me.LabelUnifiedNumber.AutoSize = True
        Me.LabelUnifiedNumber.Location = New System.Drawing.Point(12, 72)
        Me.LabelUnifiedNumber.Name = "LabelUnifiedNumber"
        Me.LabelUnifiedNumber.Size = New System.Drawing.Size(110, 14)
        Me.LabelUnifiedNumber.TabIndex = 4
        Me.LabelUnifiedNumber.Text = "Unified Number"
        '
        'txtUnifiedNumber
        '
        Me.txtUnifiedNumber.Location = New System.Drawing.Point(130, 69)
        Me.txtUnifiedNumber.Name = "txtUnifiedNumber"
        Me.txtUnifiedNumber.Size = New System.Drawing.Size(270, 20)
        Me.txtUnifiedNumber.TabIndex = 5
        '
        'LabelASTMNumber
        '
        Me.LabelASTMNumber.AutoSize = True
        Me.LabelASTMNumber.Location = New System.Drawing.Point(12, 99)
        Me.LabelASTMNumber.Name = "LabelASTMNumber"
        Me.LabelASTMNumber.Size = New System.Drawing.Size(110, 14)
        Me.LabelASTMNumber.TabIndex = 6
        Me.LabelASTMNumber.Text = "ASTM Number"
        '
        'txtASTMNumber
        '
        Me.txtASTMNumber.Location = New System.Drawing.Point(130, 96)
        Me.txtASTMNumber.Name = "txtASTMNumber"
        Me.txtASTMNumber.Size = New System.Drawing.Size(270, 20)
        Me.txtASTMNumber.TabIndex = 7
        '
        'LabelSAENumber
        '
        Me.LabelSAENumber.AutoSize = True
        Me.LabelSAENumber.Location = New System.Drawing.Point(12, 126)
        Me.LabelSAENumber.Name = "LabelSAENumber"
        Me.LabelSAENumber.Size = New System.Drawing.Size(110, 14)
        Me.LabelSAENumber.TabIndex = 8
        Me.LabelSAENumber.Text = "SAE Number"
        '
        'txtSAEName
        '
        Me.txtSAEName.Location = New System.Drawing.Point(130, 123)
        Me.txtSAEName.Name = "txtSAEName"
        Me.txtSAEName.Size = New System.Drawing.Size(270, 20)
        Me.txtSAEName.TabIndex = 9
        '
        'LabelMaterialName5
        '
        Me.LabelMaterialName5.AutoSize = True
        Me.LabelMaterialName5.Location = New System.Drawing.Point(12, 153)
        Me.LabelMaterialName5.Name = "LabelMaterialName5"
        Me.LabelMaterialName5.Size = New System.Drawing.Size(110, 14)
        Me.LabelMaterialName5.TabIndex = 10
        Me.LabelMaterialName5.Text = "Material Name 5"
        '
        'txtMaterialName5
        '
        Me.txtMaterialName5.Location = New System.Drawing.Point(130, 150)
        Me.txtMaterialName5.Name = "txtMaterialName5"
        Me.txtMaterialName5.Size = New System.Drawing.Size(270, 20)
        Me.txtMaterialName5.TabIndex = 11
        '
        'LabelMaterialName6
        '
        Me.LabelMaterialName6.AutoSize = True
        Me.LabelMaterialName6.Location = New System.Drawing.Point(12, 180)
        Me.LabelMaterialName6.Name = "LabelMaterialName6"
        Me.LabelMaterialName6.Size = New System.Drawing.Size(110, 14)
        Me.LabelMaterialName6.TabIndex = 12
        Me.LabelMaterialName6.Text = "Material Name 6"
        '
        'txtMaterialName6
        '
        Me.txtMaterialName6.Location = New System.Drawing.Point(130, 177)
        Me.txtMaterialName6.Name = "txtMaterialName6"
        Me.txtMaterialName6.Size = New System.Drawing.Size(270, 20)
        Me.txtMaterialName6.TabIndex = 13
        '
        'LabelMaterialName7
        '
        Me.LabelMaterialName7.AutoSize = True
        Me.LabelMaterialName7.Location = New System.Drawing.Point(12, 207)
        Me.LabelMaterialName7.Name = "LabelMaterialName7"
        Me.LabelMaterialName7.Size = New System.Drawing.Size(110, 14)
        Me.LabelMaterialName7.TabIndex = 14
        Me.LabelMaterialName7.Text = "Material Name 7"
        '
        'txtMaterialName7
        '
        Me.txtMaterialName7.Location = New System.Drawing.Point(130, 204)
        Me.txtMaterialName7.Name = "txtMaterialName7"
        Me.txtMaterialName7.Size = New System.Drawing.Size(270, 20)
        Me.txtMaterialName7.TabIndex = 15
        '
        'LabelMaterialName8
        '
        Me.LabelMaterialName8.AutoSize = True
        Me.LabelMaterialName8.Location = New System.Drawing.Point(12, 234)
        Me.LabelMaterialName8.Name = "LabelMaterialName8"
        Me.LabelMaterialName8.Size = New System.Drawing.Size(110, 14)
        Me.LabelMaterialName8.TabIndex = 16
        Me.LabelMaterialName8.Text = "Material Name 8"
        '
        'txtMaterialName8
        '
        Me.txtMaterialName8.Location = New System.Drawing.Point(130, 231)
        Me.txtMaterialName8.Name = "txtMaterialName8"
        Me.txtMaterialName8.Size = New System.Drawing.Size(270, 20)
        Me.txtMaterialName8.TabIndex = 17
        '
        'LabelMaterialName9
        '
        Me.LabelMaterialName9.AutoSize = True
        Me.LabelMaterialName9.Location = New System.Drawing.Point(12, 261)
        Me.LabelMaterialName9.Name = "LabelMaterialName9"
        Me.LabelMaterialName9.Size = New System.Drawing.Size(110, 14)
        Me.LabelMaterialName9.TabIndex = 18
        Me.LabelMaterialName9.Text = "Material Name 9"
        '
        'txtMaterialName9
        '
        Me.txtMaterialName9.Location = New System.Drawing.Point(130, 258)
        Me.txtMaterialName9.Name = "txtMaterialName9"
        Me.txtMaterialName9.Size = New System.Drawing.Size(270, 20)
        Me.txtMaterialName9.TabIndex = 19
        '
        'LabelMaterialName10
        '
        Me.LabelMaterialName10.AutoSize = True
        Me.LabelMaterialName10.Location = New System.Drawing.Point(12, 288)
        Me.LabelMaterialName10.Name = "LabelMaterialName10"
        Me.LabelMaterialName10.Size = New System.Drawing.Size(110, 14)
        Me.LabelMaterialName10.TabIndex = 20
        Me.LabelMaterialName10.Text = "Material Name 10"
        '
        'txtMaterialName10
        '
        Me.txtMaterialName10.Location = New System.Drawing.Point(130, 285)
        Me.txtMaterialName10.Name = "txtMaterialName10"
        Me.txtMaterialName10.Size = New System.Drawing.Size(270, 20)
        Me.txtMaterialName10.TabIndex = 21
        '
        'LabelDesc
        '
        Me.LabelDesc.AutoSize = True
        Me.LabelDesc.Location = New System.Drawing.Point(12, 315)
        Me.LabelDesc.Name = "LabelDesc"
        Me.LabelDesc.Size = New System.Drawing.Size(110, 14)
        Me.LabelDesc.TabIndex = 22
        Me.LabelDesc.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Multiline = True
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Location = New System.Drawing.Point(130, 312)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(270, 80)
        Me.txtDescription.TabIndex = 23
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(244, 409)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 24
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(325, 409)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 25
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmLibraryMaterialAdd
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(414, 444)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.LabelDesc)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.LabelMaterialName10)
        Me.Controls.Add(Me.txtMaterialName10)
        Me.Controls.Add(Me.LabelMaterialName9)
        Me.Controls.Add(Me.txtMaterialName9)
        Me.Controls.Add(Me.LabelMaterialName8)
        Me.Controls.Add(Me.txtMaterialName8)
        Me.Controls.Add(Me.LabelMaterialName7)
        Me.Controls.Add(Me.txtMaterialName7)
        Me.Controls.Add(Me.LabelMaterialName6)
        Me.Controls.Add(Me.txtMaterialName6)
        Me.Controls.Add(Me.LabelMaterialName5)
        Me.Controls.Add(Me.txtMaterialName5)
        Me.Controls.Add(Me.LabelSAENumber)
        Me.Controls.Add(Me.txtSAEName)
        Me.Controls.Add(Me.LabelASTMNumber)
        Me.Controls.Add(Me.txtASTMNumber)
        Me.Controls.Add(Me.LabelUnifiedNumber)
        Me.Controls.Add(Me.txtUnifiedNumber)
        Me.Controls.Add(Me.LabelCommonName)
        Me.Controls.Add(Me.txtCommonName)
        Me.Controls.Add(Me.LabelClass)
        Me.Controls.Add(Me.cboClass)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLibraryMaterialAdd"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Material"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelClass As Label
    Friend WithEvents cboClass As ComboBox
    Friend WithEvents LabelCommonName As Label
    Friend WithEvents txtCommonName As TextBox
    Friend WithEvents LabelUnifiedNumber As Label
    Friend WithEvents txtUnifiedNumber As TextBox
    Friend WithEvents LabelASTMNumber As Label
    Friend WithEvents txtASTMNumber As TextBox
    Friend WithEvents LabelSAENumber As Label
    Friend WithEvents txtSAEName As TextBox
    Friend WithEvents LabelMaterialName5 As Label
    Friend WithEvents txtMaterialName5 As TextBox
    Friend WithEvents LabelMaterialName6 As Label
    Friend WithEvents txtMaterialName6 As TextBox
    Friend WithEvents LabelMaterialName7 As Label
    Friend WithEvents txtMaterialName7 As TextBox
    Friend WithEvents LabelMaterialName8 As Label
    Friend WithEvents txtMaterialName8 As TextBox
    Friend WithEvents LabelMaterialName9 As Label
    Friend WithEvents txtMaterialName9 As TextBox
    Friend WithEvents LabelMaterialName10 As Label
    Friend WithEvents txtMaterialName10 As TextBox
    Friend WithEvents LabelDesc As Label
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
End Class
