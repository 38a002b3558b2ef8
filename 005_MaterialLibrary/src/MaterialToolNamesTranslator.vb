' Configures the shared translator base for tool names, can seed a new language file from the full
' tool-name list in the service, and inverts the ID-to-name map into a name-to-ID lookup.
Imports MaterialLibraryCOM
Imports SharedStructures.API.Translate
''' <summary>
''' Generates the translations for the application
''' </summary>
Public Class MaterialToolNamesTranslator
    Inherits IDefaultTranslator

    Private Shared LangFileName As String = "MaterialToolNames.xml"
    Private Shared NodeName As String = "MaterialToolNames"
    Private Shared FieldNameKey As String = "ToolName"
    Private Shared FieldIDKey As String = "ToolNameID"

    Public Sub New(api As APIUtils)
        MyBase.New(api.baseLangPath, api.Language, LangFileName, NodeName, FieldNameKey, FieldIDKey, api.baseLangPathApp)
    End Sub

    Public Overloads Function CreateNewLanguageFile(language As String) As String
        ' get a dataset from the COM object
        Dim ds As DataSet = MaterialFeedSpeedService.GetAllToolNames()
        ' Delegates to the base overload with the service data, so the new file is seeded from the
        ' current tool names.
        Return CreateNewLanguageFile(language, ds)
    End Function

    Public Function CreateDictionary() As Dictionary(Of String, Long)
        ' Keys are names, values are Ids
        Dim namesByID As Dictionary(Of String, String) = GetAllValues(NodeName, FieldIDKey)

        Dim idsByName As New Dictionary(Of String, Long)
        For Each keyValuePair In namesByID
            ' Parsing throws on a non-numeric ID, and Add throws on a repeated name.
            idsByName.Add(keyValuePair.Value, Long.Parse(keyValuePair.Key))
        Next


        Return idsByName
    End Function

End Class
