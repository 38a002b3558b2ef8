Namespace Models
    ''' <summary>One progress report of a long job: percent done (0-100) and a status line.</summary>
    Public Class ProgressHolder
        Public Property progress As Integer
        Public Property status As String

        Public Sub New(progress As Integer, status As String)
            Me.progress = progress
            Me.status = status
        End Sub
    End Class
End Namespace
