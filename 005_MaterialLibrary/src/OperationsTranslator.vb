' Configures the shared translator base for operation names, read from Operations.xml under the
' Operations node, with entries identified by OpID and carrying their text in OpName; it adds
' nothing else.
Imports MaterialLibraryCOM
Imports SharedStructures.API.Translate
''' <summary>
''' Generates the translations for the application
''' </summary>
Public Class OperationsTranslator
    Inherits IDefaultTranslator

    Private Shared LangFileName As String = "Operations.xml"
    Private Shared NodeName As String = "Operations"
    Private Shared FieldNameKey As String = "OpName"
    Private Shared FieldIDKey As String = "OpID"

    Public Sub New(api As APIUtils)
        MyBase.New(api.baseLangPath, api.Language, LangFileName, NodeName, FieldNameKey, FieldIDKey, api.baseLangPathApp)
    End Sub

End Class
