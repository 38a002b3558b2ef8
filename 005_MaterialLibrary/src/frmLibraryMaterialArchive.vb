' Lists archived materials in a grid and installs the selected one on request. On load the
' interface strings are translated first, and then the four grid columns are built from those
' strings and bound to the "archive" table. Double-clicking a row or pressing Install passes the
' row's first cell, the common name, to installMaterial. That method asks for confirmation,
' imports the material, and then runs the feeds-and-speeds import on a worker thread while a
' ProgressStatus form shows progress. The api field is shared by the translator used at load and
' by the two dictionary translators used during install.
Imports MaterialLibraryCOM
Imports MaterialLibraryCOM.Models
Imports MaterialLibraryCOM.Utils

Public Class frmLibraryMaterialArchive

    ' translation variables
    Private MessageImportComplete As String = "Material @CommonName imported from Archive."
    Private MessageImportFailed As String = "Failed to import @CommonName from Archive."
    Private HeaderCommonName As String = "Common Name"
    Private HeaderUnifiedNumber As String = "Unified Number"
    Private HeaderASTM As String = "ASTM"
    Private HeaderSAE As String = "SAE"
    Private MessageConfirmInstall As String = "Are you sure you wish to install '@CommonName'?"
    Private MessageConfirmInstallTitle As String = "Install Material?"
    Private MessageStatusUpdateImportProgress As String = "Importing feeds and speeds for material @materialName and operation @opName"
    ' API Util class, used for translations
    Dim api As APIUtils = New APIUtils("", False)


    Private Sub frmLibraryMaterialArchive_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This must run before the columns are added, because the header fields it overwrites are
        ' read by addDGTextColumn below.
        TranslateInterface()
        Me.Cursor = Cursors.WaitCursor
        ' Load data from archive
        Dim archive As DataSet = MaterialService.GetArchivedMaterialNames()
        ' Without this the grid would also show every other column of the bound table, so only the
        ' four columns added below appear.
        dgArchive.AutoGenerateColumns = False

        ' Add columns to the datagrid
        FormFunctions.addDGTextColumn(dgArchive, "Name1", HeaderCommonName, 200, True, True, False)
        FormFunctions.addDGTextColumn(dgArchive, "Name2", HeaderUnifiedNumber, 175, True, True, False)
        FormFunctions.addDGTextColumn(dgArchive, "Name3", HeaderASTM, 175, True, True, False)
        FormFunctions.addDGTextColumn(dgArchive, "Name4", HeaderSAE, 175, True, True, True)

        dgArchive.DataSource = archive.Tables("archive")
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub TranslateInterface()
        Dim translator As InterfaceTranslator = New InterfaceTranslator(api, "LibraryMaterialArchive")

        ' only translating if values have previously been added for this interface
        If translator.Exists() Then

            ' translating simple fields
            Me.Text = translator.TranslateSingleValue("FormTitle")

            ' Translating toolbar fields
            tsbClose.Text = translator.TranslateSingleValue("tsbClose.Text")
            tsbClose.ToolTipText = translator.TranslateSingleValue("tsbClose.ToolTipText")
            tsbInstall.Text = translator.TranslateSingleValue("tsbInstall.Text")
            tsbInstall.ToolTipText = translator.TranslateSingleValue("tsbInstall.ToolTipText")

            ' status labels
            LabelStatus.Text = translator.TranslateSingleValue("LabelStatus.Text")

            ' translating messages and headers
            MessageImportComplete = translator.TranslateSingleValue("MessageImportComplete")
            MessageImportFailed = translator.TranslateSingleValue("MessageImportFailed")
            HeaderCommonName = translator.TranslateSingleValue("HeaderCommonName")
            HeaderUnifiedNumber = translator.TranslateSingleValue("HeaderUnifiedNumber")
            HeaderASTM = translator.TranslateSingleValue("HeaderASTM")
            HeaderSAE = translator.TranslateSingleValue("HeaderSAE")
            MessageConfirmInstall = translator.TranslateSingleValue("MessageConfirmInstall")
            MessageConfirmInstallTitle = translator.TranslateSingleValue("MessageConfirmInstallTitle")
            MessageStatusUpdateImportProgress = translator.TranslateSingleValue("MessageStatusUpdateImportProgress")
        End If
    End Sub

    Private Sub tsbClose_Click(sender As Object, e As EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Async Sub dgArchive_DoubleClick(sender As Object, e As EventArgs) Handles dgArchive.DoubleClick
        If (dgArchive.CurrentRow Is Nothing) Then
            Return
        End If
        ' Cells(0) is the first added column, Name1, so the common name is what gets passed to
        ' installMaterial.
        Await installMaterial(dgArchive.CurrentRow.Cells(0).Value.ToString())
    End Sub

    Public Async Function installMaterial(matName As String) As Task(Of Boolean)

        ' receives message from dialog
        If MsgBox(MessageConfirmInstall.Replace("@CommonName", matName), MsgBoxStyle.YesNo, MessageConfirmInstallTitle) = vbNo Then
            ' The method returns before the cursor, the form state or the progress window are
            ' touched, so nothing needs restoring.
            Return False
        End If

        Dim success As Boolean = False

        Me.Cursor = Cursors.WaitCursor

        With New ProgressStatus()
            Try
                ' Do the actual Import:
                ImportMaterialsService.ImportMaterialFromArchive(matName)

                Me.Enabled = False

                ' Get translators and operation names
                Dim machineTranslator As MachineDutiesTranslator = New MachineDutiesTranslator(api)
                Dim machineDictionary As Dictionary(Of String, Long) = machineTranslator.CreateDictionary()
                Dim toolTranslator As MaterialToolNamesTranslator = New MaterialToolNamesTranslator(api)
                Dim toolDictionary As Dictionary(Of String, Long) = toolTranslator.CreateDictionary()

                ' Set up a progress reporter
                Dim progress As IProgress(Of MaterialLibraryCOM.Models.ProgressHolder) =
                        New Progress(Of MaterialLibraryCOM.Models.ProgressHolder)(Sub(value)
                                                                                      .UpdateProgress(value.progress, value.status)
                                                                                  End Sub)
                .Show()
                ' The status template is passed with its @materialName and @opName placeholders
                ' unreplaced, and success becomes True only if this await completes without an
                ' exception.
                Await Task.Run(Sub() FeedsSpeedsService.importSFData(progress, False, MessageStatusUpdateImportProgress, machineDictionary, toolDictionary))
                success = True
                .UpdateProgress(100, MessageImportComplete.Replace("@CommonName", matName))
                .Close()
            Catch ex As Exception
                ' The Visible check skips closing a window that was never shown.
                If (.Visible) Then .Close()
                MsgBox(MessageImportFailed.Replace("@CommonName", matName), MsgBoxStyle.Information)
            End Try
            ' This is reached after both success and failure, so the form is re-enabled and the
            ' cursor reset either way.
            Me.Enabled = True
            Me.Cursor = Cursors.Default
        End With


        ' The result is False when the user declines or any step throws, and True otherwise; both
        ' click handlers discard it.
        Return success
    End Function

    Private Async Sub tsbInstall_Click(sender As Object, e As EventArgs) Handles tsbInstall.Click
        If (dgArchive.CurrentRow Is Nothing) Then
            Return
        End If
        Await installMaterial(dgArchive.CurrentRow.Cells(0).Value.ToString())
    End Sub

End Class
