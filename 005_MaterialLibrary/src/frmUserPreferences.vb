' Dialog that shows and edits user settings (database path, metric or imperial units, language and
' application) held by an APIUtils instance. On load it first applies translated captions, then
' fills the controls from the settings; Save writes the controls back and closes with OK, while
' Cancel closes without writing. Browse picks a .meb database file using the translated dialog
' title and file-type name.
Imports MaterialLibraryCOM
Imports System.IO
Imports SharedStructures.API.Translate

Public Class frmUserPreferences

    Dim api As APIUtils = New APIUtils("", False)

    ' language translations
    Private FileSelectTitle As String = "Select Material Database File"
    Private FileTypeName As String = "Materials Database"

    Private Sub frmUserPreferences_Load(sender As Object, e As EventArgs) Handles Me.Load

        TranslateInterface()

        Dim dbPath As String = api.DBPath
        ' An empty or blank stored path is shown as the application's base directory.
        dbPath = If(String.IsNullOrWhiteSpace(dbPath), AppDomain.CurrentDomain.BaseDirectory, dbPath)
        tbDatabasePath.Text = dbPath

        cboNumberSystem.SelectedItem = If(api.MetricMode, "Metric", "Imperial")

        Dim mapper As New LanguageMapper(api.baseLangPath)
        ' The offered languages are those the mapper reports for the base language path.
        cboLanguage.Items.AddRange(mapper.availableLanguages)
        cboLanguage.SelectedItem = api.Language
        cboApplication.SelectedItem = api.ApplicationSetting
    End Sub

    Private Sub TranslateInterface()
        Dim translator As New InterfaceTranslator(api, "UserPreferences")

        ' Without a translation file for this form, the designer captions and the English defaults
        ' stay.
        If translator.Exists Then
            Me.Text = translator.TranslateSingleValue("FormTitle")
            LabelApplication.Text = translator.TranslateSingleValue("LabelApplication.Text")
            LabelDatabasePath.Text = translator.TranslateSingleValue("LabelDatabasePath.Text")
            LabelLanguage.Text = translator.TranslateSingleValue("LabelLanguage.Text")
            LabelNumberSystem.Text = translator.TranslateSingleValue("LabelNumberSystem.Text")
            btnBrowse.Text = translator.TranslateSingleValue("btnBrowse.Text")
            btnSave.Text = translator.TranslateSingleValue("btnSave.Text")
            btnCancel.Text = translator.TranslateSingleValue("btnCancel.Text")
            FileSelectTitle = translator.TranslateSingleValue("FileSelectTitle")
            FileTypeName = translator.TranslateSingleValue("FileTypeName")
        End If
    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If String.IsNullOrWhiteSpace(tbDatabasePath.Text) Then
            ' set to default app directory since it's empty
            tbDatabasePath.Text = AppDomain.CurrentDomain.BaseDirectory
        End If

        ' The database type is always set to SQLite, whatever was stored before.
        api.DBType = "SQLite"
        api.DBPath = tbDatabasePath.Text
        api.MetricMode = cboNumberSystem.SelectedItem.Equals("Metric")
        ' With nothing chosen (a stored value the list does not hold) the stored one stays.
        api.ApplicationSetting = If(cboApplication.SelectedItem, api.ApplicationSetting).ToString
        api.Language = cboLanguage.SelectedItem

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim startFolder As String = ""

        ' if the path already has been set
        If Not String.IsNullOrWhiteSpace(tbDatabasePath.Text) Then
            ' get the directory portion of the path
            startFolder = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(tbDatabasePath.Text))
        End If

        Dim selectedFile As String = FileUtils.SelectFile(FileSelectTitle, startFolder, FileTypeName & " (*.meb)|*.meb")
        ' A cancelled or empty selection leaves the current path unchanged.
        If Not String.IsNullOrWhiteSpace(selectedFile) Then
            tbDatabasePath.Text = selectedFile
        End If
    End Sub

End Class
