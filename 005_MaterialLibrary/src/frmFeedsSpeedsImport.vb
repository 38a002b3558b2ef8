' Lets the user pick a previous .mdb materials database and import its contents through
' ImportMaterialsService. On load the form translates its captions and messages, fills the path
' box from the configured database path or the application folder, and then opens a file picker
' straight away. The Import button asks for confirmation, disables the form, shows a progress
' window fed by a Progress(Of ProgressHolder), and runs LoadMaterialMDBFile on a background
' thread. On success the dialog closes with OK. On failure, known exception kinds are turned into
' a message that is added to a warning naming the database path.
Imports MaterialLibraryCOM
Imports MaterialLibraryCOM.Models
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Data.SQLite

Public Class frmFeedsSpeedsImport
    Private MessageImportComplete As String = "Materials loaded for Import. Ready to begin Importing."
    Private MessageErrorNoMSAccess As String = " Cannot open a previous version of Microsoft Access. Please make sure you have the appropriate version installed or install the appropriate version for your computer from @redistFolder"
    Private MessageErrorNoFileAccess As String = " Cannot access file. Please verify that it exists and that your user has access to it."
    Private MessageWarningFailedImport As String = "Failed to import data from @databasePath"
    Private FileSelectTitle As String = "Select Previous Database File"
    Private FileTypeName As String = "Materials Database"
    Private MessageConfirmImport As String = "Are you sure you want to import all data from this database?"
    ''' <summary>
    ''' This template is passed unchanged to LoadMaterialMDBFile as the status text for progress
    ''' reports.
    ''' </summary>
    Private MessageStatusUpdateImportProgress As String = "Preparing @materialName for import."
    ''' <summary>
    ''' Shared by loading, translation and error handling, it supplies DBPath for the starting
    ''' folder and ProgramDirectory for the redist hint.
    ''' </summary>
    Private ReadOnly api As New APIUtils("", False)
    Private Sub frmFeedsSpeedsImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Translation must run before the picker below so that FileSelectTitle and FileTypeName
        ' are already localized when first used.
        TranslateInterface()
        ' set the database location to what is configured in this PRODUCT's config file
        Dim databasePath As String = api.DBPath
        ' if the database path is blank (empty product.config file) then set it to the default location
        databasePath = If(String.IsNullOrWhiteSpace(databasePath), AppDomain.CurrentDomain.BaseDirectory, databasePath)
        tbDatabasePath.Text = databasePath
        ' If the picker is cancelled, the box keeps the configured path or the application folder.
        Dim selectedFile As String = FileUtils.SelectFile(FileSelectTitle, tbDatabasePath.Text, FileTypeName & " (*.mdb)|*.mdb")
        ' if they selected something, then set the db path to that
        If Not String.IsNullOrWhiteSpace(selectedFile) Then
            tbDatabasePath.Text = selectedFile
        End If
    End Sub
    Private Sub TranslateInterface()

        Dim translator As New InterfaceTranslator(api, "FeedsSpeedsImport")
        ' With no translation available, every caption and message keeps its default.
        If translator.Exists() = True Then
            Me.Text = translator.TranslateSingleValue("FormTitle")
            lblDBPath.Text = translator.TranslateSingleValue("lblDBPath.Text")
            btnCancel.Text = translator.TranslateSingleValue("btnCancel.Text")
            btnFileBrowse.Text = translator.TranslateSingleValue("btnFileBrowse.Text")
            btnImport.Text = translator.TranslateSingleValue("btnImport.Text")

            MessageImportComplete = translator.TranslateSingleValue("MessageImportComplete")
            MessageErrorNoMSAccess = translator.TranslateSingleValue("MessageErrorNoMSAccess")
            MessageErrorNoFileAccess = translator.TranslateSingleValue("MessageErrorNoFileAccess")
            MessageWarningFailedImport = translator.TranslateSingleValue("MessageWarningFailedImport")
            MessageConfirmImport = translator.TranslateSingleValue("MessageConfirmImport")
            MessageStatusUpdateImportProgress = translator.TranslateSingleValue("MessageStatusUpdateImportProgress")
            FileSelectTitle = translator.TranslateSingleValue("FileSelectTitle")
            FileTypeName = translator.TranslateSingleValue("FileTypeName")
        End If

    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub btnFileBrowse_Click(sender As Object, e As EventArgs) Handles btnFileBrowse.Click
        Dim selectedFile As String = FileUtils.SelectFile(FileSelectTitle, tbDatabasePath.Text, FileTypeName & " (*.mdb)|*.mdb")
        ' if they selected something, then set the db path to that
        If Not String.IsNullOrWhiteSpace(selectedFile) Then
            tbDatabasePath.Text = selectedFile
        End If
    End Sub
    ''' <summary>
    ''' Awaiting here keeps the UI thread free while the import runs, so the progress window can
    ''' repaint.
    ''' </summary>
    Private Async Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Await ImportMaterialsDatabase(tbDatabasePath.Text)
    End Sub
    Private Async Function ImportMaterialsDatabase(databasePath As String) As Task

        ' create the window that shows progress
        Dim progressForm As New ProgressStatus()

        ' Declining returns at once with the form still enabled; the progress window is created
        ' but never shown.
        If MsgBox(MessageConfirmImport, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Try

                ' disable the dialog until we either complete or get cancelled.
                Me.Enabled = False

                ' setup the progress
                Dim progress As New Progress(Of ProgressHolder)(Sub(value) progressForm.UpdateProgress(value.progress, value.status))

                ' show the progress window
                progressForm.Show()

                ' Progress(Of T) was built on the UI thread, so reports raised inside Task.Run are
                ' posted back there before they reach progressForm.
                Dim importService As New ImportMaterialsService()

                ' execute in a background thread
                Await Task.Run(Sub() importService.LoadMaterialMDBFile(databasePath, progress, MessageStatusUpdateImportProgress))

                ' report we complete
                progressForm.UpdateProgress(100, MessageImportComplete)

                ' hide
                progressForm.Close()

                ' close form.
                Me.DialogResult = DialogResult.OK
                ' re-enable
                Me.Enabled = True

                ' close form
                Me.Close()

            Catch ex As Exception
                ' hide the progress window if it had been shown
                If progressForm.Visible Then
                    ' The window is closed only if visible, since the failure may happen before
                    ' Show.
                    progressForm.Close()
                End If
                Dim errorMessage As String = ""
                ' check for exceptions about the version of MS Access
                If TypeOf ex Is InvalidOperationException And ex.Message.Contains("provider is not registered on the local machine") Then
                    Dim redistFolder As String = IO.Path.Combine(api.ProgramDirectory(), "redist")
                    errorMessage &= MessageErrorNoMSAccess.Replace("@redistFolder", redistFolder)

                ElseIf TypeOf ex Is OleDbException Or TypeOf ex Is SQLiteException Then
                    errorMessage &= ex.Message
                ElseIf TypeOf ex Is IO.FileNotFoundException Then
                    errorMessage &= MessageErrorNoFileAccess

                End If
                ' For other exception types errorMessage stays empty and only the generic warning
                ' shows; for a missing C:\old.mdb the result is "Failed to import data from
                ' C:\old.mdb" followed by the file-access text, whose leading space separates the
                ' two.
                MsgBox(MessageWarningFailedImport.Replace("@databasePath", databasePath) & errorMessage, MsgBoxStyle.Critical)
                ' The form stays open and is re-enabled so the user can choose another file and
                ' try again.
                Me.Enabled = True

            End Try

        End If

    End Function

End Class
