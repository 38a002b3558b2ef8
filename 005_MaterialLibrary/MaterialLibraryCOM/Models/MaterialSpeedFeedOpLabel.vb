Namespace Models
    ''' <summary>The labels of the five speeds and feeds values of an operation.</summary>
    Public Class MaterialSpeedFeedOpLabel
        Public Property OpID As Long
        Public Property Label1 As String = ""
        Public Property Label2 As String = ""
        Public Property Label3 As String = ""
        Public Property Label4 As String = ""
        Public Property Label5 As String = ""
    End Class
End Namespace
