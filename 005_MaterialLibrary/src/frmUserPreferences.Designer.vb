<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserPreferences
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
        Me.LabelDatabasePath = New System.Windows.Forms.Label()
        Me.LabelNumberSystem = New System.Windows.Forms.Label()
        Me.LabelLanguage = New System.Windows.Forms.Label()
        Me.cboNumberSystem = New System.Windows.Forms.ComboBox()
        Me.cboLanguage = New System.Windows.Forms.ComboBox()
        Me.tbDatabasePath = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.LabelApplication = New System.Windows.Forms.Label()
        Me.cboApplication = New System.Windows.Forms.ComboBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelDatabasePath
        '
        Me.LabelDatabasePath.AutoSize = True
        Me.LabelDatabasePath.Location = New System.Drawing.Point(12, 9)
        Me.LabelDatabasePath.Name = "LabelDatabasePath"
        Me.LabelDatabasePath.Size = New System.Drawing.Size(78, 13)
        Me.LabelDatabasePath.TabIndex = 0
        Me.LabelDatabasePath.Text = "Database Path"
        '
        'LabelNumberSystem
        '
        Me.LabelNumberSystem.AutoSize = True
        Me.LabelNumberSystem.Location = New System.Drawing.Point(9, 35)
        Me.LabelNumberSystem.Name = "LabelNumberSystem"
        Me.LabelNumberSystem.Size = New System.Drawing.Size(81, 13)
        Me.LabelNumberSystem.TabIndex = 1
        Me.LabelNumberSystem.Text = "Number System"
        '
        'LabelLanguage
        '
        Me.LabelLanguage.AutoSize = True
        Me.LabelLanguage.Location = New System.Drawing.Point(35, 62)
        Me.LabelLanguage.Name = "LabelLanguage"
        Me.LabelLanguage.Size = New System.Drawing.Size(55, 13)
        Me.LabelLanguage.TabIndex = 2
        Me.LabelLanguage.Text = "Language"
        '
        'cboNumberSystem
        '
        Me.cboNumberSystem.FormattingEnabled = True
        Me.cboNumberSystem.Items.AddRange(New Object() {"Metric", "Imperial"})
        Me.cboNumberSystem.Location = New System.Drawing.Point(96, 32)
        Me.cboNumberSystem.Name = "cboNumberSystem"
        Me.cboNumberSystem.Size = New System.Drawing.Size(121, 21)
        Me.cboNumberSystem.TabIndex = 3
        '
        'cboLanguage
        '
        Me.cboLanguage.FormattingEnabled = True
        Me.cboLanguage.Items.AddRange(New Object() {"Default"})
        Me.cboLanguage.Location = New System.Drawing.Point(96, 59)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(121, 21)
        Me.cboLanguage.TabIndex = 4
        '
        'tbDatabasePath
        '
        Me.tbDatabasePath.Location = New System.Drawing.Point(96, 6)
        Me.tbDatabasePath.Name = "tbDatabasePath"
        Me.tbDatabasePath.Size = New System.Drawing.Size(225, 20)
        Me.tbDatabasePath.TabIndex = 5
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(246, 125)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(327, 125)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'LabelApplication
        '
        Me.LabelApplication.AutoSize = True
        Me.LabelApplication.Location = New System.Drawing.Point(31, 90)
        Me.LabelApplication.Name = "LabelApplication"
        Me.LabelApplication.Size = New System.Drawing.Size(59, 13)
        Me.LabelApplication.TabIndex = 8
        Me.LabelApplication.Text = "Application"
        '
        'cboApplication
        '
        Me.cboApplication.FormattingEnabled = True
        Me.cboApplication.Items.AddRange(New Object() {"Default", "Micro Estimating", "CAMWorks"})
        Me.cboApplication.Location = New System.Drawing.Point(96, 87)
        Me.cboApplication.Name = "cboApplication"
        Me.cboApplication.Size = New System.Drawing.Size(121, 21)
        Me.cboApplication.TabIndex = 9
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(327, 4)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 10
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'frmUserPreferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 160)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.cboApplication)
        Me.Controls.Add(Me.LabelApplication)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.tbDatabasePath)
        Me.Controls.Add(Me.cboLanguage)
        Me.Controls.Add(Me.cboNumberSystem)
        Me.Controls.Add(Me.LabelLanguage)
        Me.Controls.Add(Me.LabelNumberSystem)
        Me.Controls.Add(Me.LabelDatabasePath)
        Me.Name = "frmUserPreferences"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Preferences"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelDatabasePath As Label
    Friend WithEvents LabelNumberSystem As Label
    Friend WithEvents LabelLanguage As Label
    Friend WithEvents cboNumberSystem As ComboBox
    Friend WithEvents cboLanguage As ComboBox
    Friend WithEvents tbDatabasePath As TextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents LabelApplication As Label
    Friend WithEvents cboApplication As ComboBox
    Friend WithEvents btnBrowse As Button
End Class
