' Translates the five per-operation labels: each label's text lives under a key built from the
' operation ID, so one operation's Label1 to Label5 are fetched by number from the OperationLabels
' node, and a new language file can be seeded from all labels in the service.
Imports MaterialLibraryCOM
Imports SharedStructures.API.Translate
''' <summary>
''' Generates the translations for the application
''' </summary>
Public Class OperationLabelsTranslator
    Inherits IDefaultTranslator

    Private Shared LangFileName As String = "OperationLabels.xml"
    Private Shared NodeName As String = "OperationLabels"
    Private Shared FieldNameKey As String = "Label"
    Private Shared FieldIDKey As String = "OpID"
    Private Shared FieldIDKeySingle As String = "OpID@OpIDLabel"

    Public Sub New(api As APIUtils)
        MyBase.New(api.baseLangPath, api.Language, LangFileName, NodeName, FieldNameKey, FieldIDKey, api.baseLangPathApp)
    End Sub

    ''' <summary>
    ''' Returns the translation for a single value
    ''' </summary>
    ''' <param name="opID"></param>
    ''' <param name="labelID"></param>
    ''' <returns></returns>
    Public Overloads Function TranslateSingleValue(opID As Long, labelID As Integer) As String
        ' For opID 12 the key becomes OpID12Label, and labelID picks which of that operation's
        ' labels is returned.
        Return TranslateSingleValue(NodeName, FieldIDKeySingle.Replace("@OpID", opID), labelID)
    End Function

    Public Overloads Function CreateNewLanguageFile(language As String) As String
        ' get a dataset from the COM object
        Dim ds As DataSet = MaterialFeedSpeedService.GetAllMaterialSFOpLabels()
        ' Five columns, matching the labelID range 1 to 5 that TranslateLabels uses.
        Dim labelColumns As String() = {"Label1", "Label2", "Label3", "Label4", "Label5"}
        Return CreateNewLanguageFileAdvanced(language, ds, labelColumns)
    End Function

    Public Sub TranslateLabels(labels As MaterialLibraryCOM.Models.MaterialSpeedFeedOpLabel)
        labels.Label1 = TranslateSingleValue(labels.OpID, 1)
        labels.Label2 = TranslateSingleValue(labels.OpID, 2)
        labels.Label3 = TranslateSingleValue(labels.OpID, 3)
        labels.Label4 = TranslateSingleValue(labels.OpID, 4)
        labels.Label5 = TranslateSingleValue(labels.OpID, 5)
    End Sub

End Class
