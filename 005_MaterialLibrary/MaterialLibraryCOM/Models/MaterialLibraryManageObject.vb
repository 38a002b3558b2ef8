' Carries one Material row between MaterialService and the forms. Every string starts empty and
' Active starts True, so an object that was only partly filled still has no Nothing strings.
Namespace Models
    ''' <summary>A material of the library with its names and description.</summary>
    Public Class MaterialLibraryManageObject
        ''' <summary>
        ''' 0 means a material not yet stored, and frmLibraryMaterialAdd adds instead of updating
        ''' when it sees 0.
        ''' </summary>
        Public Property MaterialID As Long
        Public Property MaterialClassID As Long
        Public Property CommonName As String = ""
        Public Property UnifiedNumber As String = ""
        Public Property ASTM As String = ""
        Public Property SAE As String = ""
        Public Property MaterialName5 As String = ""
        Public Property MaterialName6 As String = ""
        Public Property MaterialName7 As String = ""
        Public Property MaterialName8 As String = ""
        Public Property MaterialName9 As String = ""
        Public Property MaterialName10 As String = ""
        Public Property Description As String = ""
        Public Property Active As Boolean = True
    End Class
End Namespace
