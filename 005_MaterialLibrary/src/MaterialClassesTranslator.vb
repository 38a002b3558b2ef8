Imports MaterialLibraryCOM
Imports SharedStructures.API.Translate
''' <summary>
''' Generates the translations for the application
''' </summary>
Public Class MaterialClassesTranslator
    Inherits IDefaultTranslator

    Private Shared LangFileName As String = "MaterialClasses.xml"
    Private Shared NodeName As String = "MaterialClasses"
    Private Shared FieldNameKey As String = "ClassName"
    Private Shared FieldIDKey As String = "MaterialClassID"

    ''' <summary>
    ''' Maps entries in MaterialClasses.xml by MaterialClassID to ClassName in the current language.
    ''' </summary>
    Public Sub New(api As APIUtils)
        MyBase.New(api.baseLangPath, api.Language, LangFileName, NodeName, FieldNameKey, FieldIDKey, api.baseLangPathApp)
    End Sub

End Class
