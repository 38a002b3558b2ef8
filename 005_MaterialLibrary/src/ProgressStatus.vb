Public Class ProgressStatus

    Public Sub New()
        InitializeComponent()

        ' getting rid of the top bar
        FormBorderStyle = Windows.Forms.FormBorderStyle.None

        ' initializing pb status
        pbStatus.Maximum = 100
        pbStatus.Minimum = 0
        pbStatus.Value = 0

    End Sub

    ' REAL FUCKING GODS Thank you for this answer
    ' https://stackoverflow.com/questions/31494904/progressbar-value-does-not-update
    Public Sub UpdateProgress(progress As Integer, status As String)

        ' setting progress value and incremental changes in text.
        Me.lblDescription.Text = status
        ' The value must stay between 0 and 100, as set in the constructor, or it throws. Refresh
        ' repaints the window right away.
        pbStatus.Value = progress
        '  The magic solution is to add the Refresh method:
        ' Thank the lord for this invaluable fucking solution:
        ' https://stackoverflow.com/questions/31494904/progressbar-value-does-not-update
        Me.Refresh()
    End Sub

End Class
