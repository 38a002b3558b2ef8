' Configures the shared translator base for machine duty names, and inverts its ID-to-name map so
' callers can look up a duty's numeric ID from its translated name.
Imports MaterialLibraryCOM
Imports SharedStructures.API.Translate
''' <summary>
''' Generates the translations for the application
''' </summary>
Public Class MachineDutiesTranslator
    Inherits IDefaultTranslator

    Private Shared LangFileName As String = "MachineDuties.xml"
    Private Shared NodeName As String = "MachineDuties"
    Private Shared FieldNameKey As String = "DutyName"
    Private Shared FieldIDKey As String = "MaterialDutyID"

    Public Sub New(api As APIUtils)
        MyBase.New(api.baseLangPath, api.Language, LangFileName, NodeName, FieldNameKey, FieldIDKey, api.baseLangPathApp)
    End Sub

    Public Function CreateDictionary() As Dictionary(Of String, Long)
        ' Keys are names, values are Ids
        Dim namesByID As Dictionary(Of String, String) = GetAllValues(NodeName, FieldIDKey)

        ' Each ID string is parsed to Long and stored under its name, so {"3": "Drill"} becomes
        ' {"Drill": 3}; a non-numeric ID makes Long.Parse throw, and a repeated name makes Add
        ' throw.
        Dim idsByName As New Dictionary(Of String, Long)
        For Each keyValuePair In namesByID
            idsByName.Add(keyValuePair.Value, Long.Parse(keyValuePair.Key))
        Next


        Return idsByName
    End Function

End Class
