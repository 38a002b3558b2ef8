' Binds the shared translator base to one per-form file: a title such as UserPreferences yields
' the file InterfaceUserPreferences.xml and node InterfaceUserPreferences, with entries keyed by
' ID and text in LabelName.
Imports MaterialLibraryCOM
Imports SharedStructures.API.Translate
''' <summary>
''' Generates the translations for the application
''' </summary>
Public Class InterfaceTranslator
    Inherits IDefaultTranslator

    Private Shared FieldNameKey As String = "LabelName"
    Private Shared FieldIDKey As String = "ID"

    Public Sub New(api As APIUtils, interfaceTitle As String)
        MyBase.New(api.baseLangPath, api.Language, $"Interface{interfaceTitle}.xml", $"Interface{interfaceTitle}", FieldNameKey, FieldIDKey, api.baseLangPathApp)
    End Sub

End Class
