' Builds the path of help.chm inside the current language's folder, as resolved by a
' LanguageTranslator made once in the constructor, and either opens that file or returns its path.
Imports System.IO
Imports MaterialLibraryCOM
Imports SharedStructures.API.Translate

''' <summary>
''' Locates and opens the help file for the current language
''' </summary>
Public Class HelpTranslator
    Private HelpFileName = "help.chm"

    Private Translator As LanguageTranslator

    Public Sub New(api As APIUtils)
        Translator = New LanguageTranslator(api.baseLangPath, api.Language, "")
    End Sub

    Public Sub OpenHelp(parent As Control, articleName As String)

        Dim helpfilePath As String = Path.Combine(Translator.LanguageFilesPath, HelpFileName)

        ' The article name is looked up as a keyword in the help file's index.
        Help.ShowHelp(parent, helpfilePath, HelpNavigator.KeywordIndex, articleName)
    End Sub

    Public Function GetHelpFilePath() As String
        Return Path.Combine(Translator.LanguageFilesPath, HelpFileName)
    End Function


End Class
