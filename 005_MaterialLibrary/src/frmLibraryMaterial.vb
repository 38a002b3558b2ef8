''' <summary>
''' Shows the material library as a tree with a detail panel, and opens the dialogs that add, edit,
''' delete, archive, import and show feeds and speeds. On load the form restores the saved window
''' place and size, then creates the API object and checks database access. It then fills the tree,
''' hides buttons by oemID and applies translations, and finally acts on command-line switches. A
''' failed connection warns and opens preferences, whose result re-enters InitializeApp. Tree
''' selection drives the detail panel and context menu, and handlers that change materials end with
''' fillPage. Command-line unit and application overrides are reverted on closing.
''' </summary>
Public Class frmLibraryMaterial
    ''' <summary>
    ''' These captions and messages start in English, and TranslateInterface overwrites them when a
    ''' "LibraryMaterial" translation exists. TranslateInterface runs at the end of InitializeApp,
    ''' so a database-failure warning raised during the first InitializeApp still shows the English
    ''' text.
    ''' </summary>
    Dim MessageInfoFreshImportTitle As String = "No Data Found"
    Dim MessageConfirmImportOverwriteTitle As String = "Are you sure?"
    Dim MessageConfirmImportTitle As String = "Previous Data Found"
    Dim HeaderMaterialName As String = "Material Name:  "
    Dim MessageImportSuccess As String = "Import Complete."
    Dim LabelImporting As String = "Importing Now..."

    Dim MessageConfirmImportOverwrite As String = "Are you sure you wish to import the data from your previous Feeds and Speeds application?  By selecting yes, you will be deleting all currently existing feeds and speeds - INCLUDING ANY CUSTOM DATA YOU HAVE ALREADY CREATED IN THIS APPLICATION - and replacing it with the data from your previous version.  Are you sure you want to do this?"
    Dim MessageInfoFreshImport As String = "There are no items to import.  If you are importing from a previous version of Feeds and Speeds, you will need to enter the path to your current Feeds and Speeds database."
    Dim MessageConfirmImportPrevious As String = "There are items from a previous import that have not completed. Would you like to resume that import instead?"
    Dim MessageConfirmImportClear As String = "Would you like to remove the previously imported data before starting a new import? Selecting No will append this new import to your previous import data."
    Dim MessageConfirmDelete As String = "Are you sure you want to delete this item?"
    Dim MessageWarningDeleteNothing As String = "Please select a material first."
    Dim MessageWarningDeleteAsAdmin As String = "You cannot delete Materials while in Administrative Mode."
    Dim MessageWarningFailedDBConnection As String = "Failed to connect to Database. Please check your connection and try again."
    Dim MessageWarningFailedImportPartial As String = "Some Materials failed to import. Please check the results."
    Dim MessageStatusUpdateImportProgress As String = "Importing feeds and speeds for material @materialName and operation @opName"

    'this is used to check if this load is the first time through
    Public loadFlag As Boolean = True

    ''' <summary>
    ''' This flag is set only when a command-line switch maps to a known unit or application, and
    ''' FormClosing then writes wasMetricMode and wasApplicationSetting back through api. Both saved
    ''' values are read in HandleCommandArgs before any setter runs, so they are always filled
    ''' before this flag can become True.
    ''' </summary>
    Private singleSession As Boolean = False
    Private wasMetricMode As Boolean
    Private wasApplicationSetting As String

    ''' <summary>
    ''' InitAPI creates this on each InitializeApp call. If the APIUtils constructor throws, the
    ''' field keeps its previous value, which is Nothing on the first load.
    ''' </summary>
    Private api As MaterialLibraryCOM.APIUtils

    Private Sub frmLibraryMaterial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The stored place and size come first, so a database failure that closes the form saves
        ' them back unchanged.
        RestoreSizeSettings()

        InitializeApp()

        ' Element 0 of GetCommandLineArgs is the program itself, so a length above 1 means real
        ' arguments follow; for example "app.exe /metric" has length 2. InitializeApp must run
        ' first, because the switches read and write api settings.
        Dim commandLineArgs As String() = Environment.GetCommandLineArgs()
        If commandLineArgs.Length > 1 Then
            HandleCommandArgs(commandLineArgs)
        End If
    End Sub

    Private Sub RestoreSizeSettings()
        ' Location and Size are structures, so comparing them with Nothing compares them with
        ' their default empty value. A stored location of exactly (0, 0) or a size of (0, 0) is
        ' therefore treated as unset, and the designer values stay.
        If (My.Settings.frmLibraryMaterialLocation <> Nothing) Then
            Me.Location = My.Settings.frmLibraryMaterialLocation
        End If
        If (My.Settings.frmLibraryMaterialSize <> Nothing) Then
            Me.Size = My.Settings.frmLibraryMaterialSize
        End If
    End Sub

    ''' <summary>
    ''' Location is saved whatever the window state. When the window is maximized or minimized,
    ''' RestoreBounds.Size is stored instead of the current size, so the next start opens at the
    ''' last normal size.
    ''' </summary>
    Private Sub SaveWindowSettings()
        My.Settings.frmLibraryMaterialLocation = Me.Location
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.frmLibraryMaterialSize = Me.Size
        Else
            My.Settings.frmLibraryMaterialSize = Me.RestoreBounds.Size
        End If
        My.Settings.Save()
    End Sub

    Private Sub TranslateInterface()
        ' Each field and control text is replaced only when a translation exists; otherwise the
        ' English defaults from the declarations stay.
        Dim Translator As New InterfaceTranslator(api, "LibraryMaterial")
        If Translator.Exists Then
            Me.Text = Translator.TranslateSingleValue("FormTitle")
            HeaderMaterialName = Translator.TranslateSingleValue("HeaderMaterialName")
            MessageImportSuccess = Translator.TranslateSingleValue("MessageImportSuccess")
            LabelImporting = Translator.TranslateSingleValue("LabelImporting")
            MessageConfirmImportOverwrite = Translator.TranslateSingleValue("MessageConfirmImportOverwrite")
            MessageInfoFreshImport = Translator.TranslateSingleValue("MessageInfoFreshImport")
            MessageConfirmImportPrevious = Translator.TranslateSingleValue("MessageConfirmImportPrevious")
            MessageConfirmImportClear = Translator.TranslateSingleValue("MessageConfirmImportClear")
            MessageConfirmDelete = Translator.TranslateSingleValue("MessageConfirmDelete")
            MessageWarningDeleteNothing = Translator.TranslateSingleValue("MessageWarningDeleteNothing")
            MessageWarningDeleteAsAdmin = Translator.TranslateSingleValue("MessageWarningDeleteAsAdmin")
            MessageWarningFailedDBConnection = Translator.TranslateSingleValue("MessageWarningFailedDBConnection")
            MessageInfoFreshImportTitle = Translator.TranslateSingleValue("MessageInfoFreshImportTitle")
            MessageConfirmImportOverwriteTitle = Translator.TranslateSingleValue("MessageConfirmImportOverwriteTitle")
            MessageConfirmImportTitle = Translator.TranslateSingleValue("MessageConfirmImportTitle")
            MessageWarningFailedImportPartial = Translator.TranslateSingleValue("MessageWarningFailedImportPartial")
            MessageStatusUpdateImportProgress = Translator.TranslateSingleValue("MessageStatusUpdateImportProgress")
            LabelCommonName.Text = Translator.TranslateSingleValue("LabelCommonName.Text")
            LabelDesc.Text = Translator.TranslateSingleValue("LabelDesc.Text")
            LabelASTMNumber.Text = Translator.TranslateSingleValue("LabelASTMNumber.Text")
            LabelSAENumber.Text = Translator.TranslateSingleValue("LabelSAENumber.Text")
            LabelUnifiedNumber.Text = Translator.TranslateSingleValue("LabelUnifiedNumber.Text")
            LabelMaterialName5.Text = Translator.TranslateSingleValue("LabelMaterialName5.Text")
            LabelMaterialName6.Text = Translator.TranslateSingleValue("LabelMaterialName6.Text")
            LabelMaterialName7.Text = Translator.TranslateSingleValue("LabelMaterialName7.Text")
            LabelMaterialName8.Text = Translator.TranslateSingleValue("LabelMaterialName8.Text")
            LabelMaterialName9.Text = Translator.TranslateSingleValue("LabelMaterialName9.Text")
            LabelMaterialName10.Text = Translator.TranslateSingleValue("LabelMaterialName10.Text")
            tsMaterials.Text = Translator.TranslateSingleValue("tsMaterials.Text")
            tsbNew.ToolTipText = Translator.TranslateSingleValue("tsbNew.ToolTipText")
            tsbDelete.ToolTipText = Translator.TranslateSingleValue("tsbDelete.ToolTipText")
            tsbArchive.Text = Translator.TranslateSingleValue("tsbArchive.Text")
            tsbArchive.ToolTipText = Translator.TranslateSingleValue("tsbArchive.ToolTipText")
            tsbFeedsandSpeeds.Text = Translator.TranslateSingleValue("tsbFeedsandSpeeds.Text")
            tsbFeedsandSpeeds.ToolTipText = Translator.TranslateSingleValue("tsbFeedsandSpeeds.ToolTipText")
            tsbImport.Text = Translator.TranslateSingleValue("tsbImport.Text")
            tsbImport.ToolTipText = Translator.TranslateSingleValue("tsbImport.ToolTipText")
            tsbSettings.ToolTipText = Translator.TranslateSingleValue("tsbSettings.ToolTipText")
            tsbHelp.ToolTipText = Translator.TranslateSingleValue("tsbHelp.ToolTipText")
            tsbClose.Text = Translator.TranslateSingleValue("tsbClose.Text")
            tsbClose.ToolTipText = Translator.TranslateSingleValue("tsbClose.ToolTipText")
            tsmAdd.Text = Translator.TranslateSingleValue("tsmAdd.Text")
            tsmAdd.ToolTipText = Translator.TranslateSingleValue("tsmAdd.ToolTipText")
            tsmEdit.Text = Translator.TranslateSingleValue("tsmEdit.Text")
            tsmEdit.ToolTipText = Translator.TranslateSingleValue("tsmEdit.ToolTipText")
            tsmDelete.Text = Translator.TranslateSingleValue("tsmDelete.Text")
            tsmDelete.ToolTipText = Translator.TranslateSingleValue("tsmDelete.ToolTipText")
        End If
        ' This line sits outside the If, so it runs on every call. InitializeApp also runs after
        ' the preferences dialog, so this clears any material name the header was showing until
        ' the next tree selection.
        LabelMaterialHeader.Text = HeaderMaterialName
    End Sub

    Sub InitAPI(ByVal preferencesDialogResult As Boolean)
        Try
            ' Only a SQLite CantOpen error is passed to HandleDatabaseFailure here. A SQLite error
            ' with another code ends in this Catch with no action, and exceptions of other types
            ' reach the Catch in InitializeApp.
            Me.api = New MaterialLibraryCOM.APIUtils("", True)
        Catch ex As SQLite.SQLiteException
            If ex.ErrorCode = SQLite.SQLiteErrorCode.CantOpen Then
                HandleDatabaseFailure(preferencesDialogResult)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' preferencesDialogResult is True only when OpenPreferences reports that the dialog was
    ''' cancelled; Load calls this with the default False. A False from HasDatabaseAccess is turned
    ''' into an exception, so it takes the same HandleDatabaseFailure path as any thrown error.
    ''' </summary>
    Private Sub InitializeApp(Optional ByVal preferencesDialogResult As Boolean = False)
        Try
            InitAPI(preferencesDialogResult)
            api.SetDeveloperID("<developer-name>", "<developer-id>")
            If Not api.HasDatabaseAccess() Then
                Throw New Exception(MessageWarningFailedDBConnection)
            End If
            fillPage()
        Catch oEx As Exception
            HandleDatabaseFailure(preferencesDialogResult)
        End Try

        ' This check and TranslateInterface sit after the Try, so they also run after a failed
        ' connection once HandleDatabaseFailure returns.
        If SharedStructures.sysOption.oemID = 1 Then
            Me.tsbFeedsandSpeeds.Visible = False
            Me.tsMatSep2.Visible = False
        End If
        TranslateInterface()
    End Sub

    ''' <summary>
    ''' On a failed load this warns and opens preferences. If the user clicks OK,
    ''' InitializeApp(False) retries, and a second failure repeats the warning and the dialog. If
    ''' the user cancels, InitializeApp(True) retries once more, and only if that still fails does
    ''' the True branch end the application. A cancelled dialog with a database that now opens loads
    ''' normally.
    ''' </summary>
    Private Sub HandleDatabaseFailure(ByVal preferencesDialogResult As Boolean)
        If preferencesDialogResult Then
            ' The form is loading and the preferences dialog returned cancel.
            ' We want to exit the app without loading the remainder of the form.
            Me.Close()
            ' End stops the process immediately after Application.Exit, so control never returns
            ' to InitializeApp or to the handler that called it.
            Application.Exit()
            End
        End If
        MsgBox(MessageWarningFailedDBConnection, MsgBoxStyle.Exclamation)
        OpenPreferences()
        Return
    End Sub

    Private Sub HandleCommandArgs(ByVal commandLineArgs As String())
        Dim params() As String = New String(4) {}
        ' parameters is the argument list without the program path: {"app.exe", "/metric",
        ' "12|3|4|5"} becomes {"/metric", "12|3|4|5"}. The five-element params array above is
        ' replaced by the Split result further down.
        Dim parameters() As String = New String(commandLineArgs.Length - 2) {}
        Array.Copy(commandLineArgs, 1, parameters, 0, commandLineArgs.Length - 1)
        ' Any argument containing a slash or backslash is offered to both setters. Each setter
        ' ignores values it does not recognise, so one switch can carry either units or an
        ' application setting. Both stored values are kept first, so the Close button puts back
        ' whichever a switch changed.
        wasMetricMode = api.MetricMode
        wasApplicationSetting = api.ApplicationSetting
        ' In the example, the pipe argument has no slash, so only "/metric" reaches the setters.
        ' An argument holding both a slash and a pipe would be offered to the setters and would
        ' also be picked as the command below.
        For Each argument As String In parameters.Where(Function(arg) arg.IndexOf("/") >= 0 Or arg.IndexOf("\") >= 0)
            SetArgUnits(argument)
            SetArgApplication(argument)
        Next
        Dim command = ""
        Try
            ' First throws when no argument contains "|", and command then keeps its initial
            ' value.
            command = parameters.First(Function(arg) arg.IndexOf("|") >= 0)
        Catch ex As Exception
            'just swallow this exception, it is quite likely that this just isn't there, which is fine
        End Try
        ' Only the first argument containing "|" is used. "12|3|4|5" splits into four parts and
        ' opens frmFeedsSpeeds, while "12|3" gives two parts and is ignored. With no pipe argument
        ' the split has a single part, so nothing opens.
        params = command.Split("|")
        If params.Length >= 4 Then
            Dim fsApp As New frmFeedsSpeeds(params)
            ' This runs from Load, so the dialog is shown modally before the main window first
            ' appears, and Load finishes only after the dialog closes.
            fsApp.ShowDialog()
        End If
    End Sub

    Private Function SetArgUnits(ByVal measure As String) As String
        If Not String.IsNullOrWhiteSpace(measure) Then
            ' Substring(1) drops the first character whatever it is, so "/Metric" and "\METRIC"
            ' both become "metric", and "/US" becomes "us" and then "imperial". A one-character
            ' argument such as "/" leaves nothing that matches.
            measure = measure.Substring(1).ToLower()
            Select Case measure
                Case "english", "imperial", "us"
                    measure = "imperial"
                Case "metric"
                    measure = "metric"
            End Select
            ' Only a recognised unit sets singleSession, so closing the window can put the stored
            ' setting back.
            If measure.Equals("imperial") Or measure.Equals("metric") Then
                singleSession = True
                api.MetricMode = measure.Equals("metric")
            End If
        End If
        ' HandleCommandArgs does not use the returned text. Unrecognised input comes back
        ' lower-cased with no setting changed.
        Return measure
    End Function

    Private Function SetArgApplication(ByVal value As String) As String
        If Not String.IsNullOrWhiteSpace(value) Then
            ' As in SetArgUnits, the first character is dropped and the rest lower-cased, so
            ' "/CAMWorks" and "\mes" map to "CAMWorks" and "Micro Estimating". The unit words and
            ' these names never overlap, so one argument changes at most one of the two settings.
            value = value.Substring(1).ToLower()
            Select Case value
                Case "camworks"
                    value = "CAMWorks"
                Case "mes"
                    value = "Micro Estimating"
            End Select
            ' Only the two mapped values change ApplicationSetting, to be restored on Close.
            If value.Equals("CAMWorks") Or value.Equals("Micro Estimating") Then
                singleSession = True
                api.ApplicationSetting = value
            End If
        End If
        Return value
    End Function

    Private Sub tsClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        ' Command-line overrides are reverted in FormClosing, which this and the close box raise.
        Me.Close()
    End Sub

    Private Sub tsNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Dim classID As Integer
        Dim myFrmLibMatAdd As frmLibraryMaterialAdd

        ' Tree levels are 0 root, 1 class (Tag is the class ID), 2 material (Tag is the material
        ' ID), 3 stock under a material. With the root or no node selected the class defaults to 1.
        classID = 1

        ' SelectedNode?.Level gives Nothing when no node is selected, and an If on a Nothing
        ' comparison is False. In that case classID stays 1, as it does for the root. A stock node
        ' climbs two parents to reach its class.
        If Me.tvMaterial.SelectedNode?.Level = 1 Then
            classID = CInt(Me.tvMaterial.SelectedNode.Tag)
        End If
        If Me.tvMaterial.SelectedNode?.Level = 2 Then
            classID = CInt(Me.tvMaterial.SelectedNode.Parent.Tag)
        End If
        If Me.tvMaterial.SelectedNode?.Level = 3 Then
            classID = CInt(Me.tvMaterial.SelectedNode.Parent.Parent.Tag)
        End If

        ' The first constructor argument is 0 here, whereas the edit handlers pass a material ID.
        ' Forms shown with ShowDialog are not disposed on close, hence the explicit Dispose.
        ' fillPage then rebuilds the tree whatever the dialog returned.
        myFrmLibMatAdd = New frmLibraryMaterialAdd(0, classID, 0)
        myFrmLibMatAdd.ShowDialog()
        myFrmLibMatAdd.Dispose()
        fillPage()
    End Sub

    Private Sub tsDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        ' RoleID 1 gets the administrative-mode warning and nothing is deleted; fillPage also
        ' disables this button for that role.
        If SharedStructures.userSettings.RoleID = 1 Then
            MsgBox(MessageWarningDeleteAsAdmin, MsgBoxStyle.Exclamation)
        Else
            ' Only level-2 nodes carry a material ID, so selecting a class or stock node shows the
            ' select-a-material warning.
            If Me.tvMaterial.SelectedNode?.Level = 2 Then
                If MsgBox(MessageConfirmDelete, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The Tag of a material node is converted to Long for DeleteMaterial, and
                    ' fillPage then rebuilds the tree.
                    MaterialLibraryCOM.MaterialService.DeleteMaterial(CType(Me.tvMaterial.SelectedNode.Tag, Long))
                    fillPage()
                End If
            Else
                MsgBox(MessageWarningDeleteNothing, MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub tsFeedsandSpeeds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFeedsandSpeeds.Click
        Dim myFrmFeedsSpeeds As frmFeedsSpeeds
        Dim MatID As Integer = 0
        ' Nothing opens when no node is selected. frmFeedsSpeeds gets a one-element string array
        ' here, whereas HandleCommandArgs passes the pipe-split parts. For example, a stock node
        ' under material 42 sends "42".
        If Me.tvMaterial.SelectedNode IsNot Nothing Then
            ' Root and class levels pass 0. A stock node passes its parent material's ID.
            If Me.tvMaterial.SelectedNode.Level < 2 Then
                MatID = 0
            End If
            If Me.tvMaterial.SelectedNode.Level = 2 Then
                MatID = CInt(Me.tvMaterial.SelectedNode.Tag)
            End If
            If Me.tvMaterial.SelectedNode.Level = 3 Then
                MatID = CInt(Me.tvMaterial.SelectedNode.Parent.Tag)
            End If
            myFrmFeedsSpeeds = New frmFeedsSpeeds(New String() {CStr(MatID)})
            ' The main window is hidden while the feeds dialog is open and shown again after it
            ' closes. No fillPage follows, so the tree keeps its current state.
            Me.Hide()
            myFrmFeedsSpeeds.ShowDialog()
            Me.Show()
        End If
    End Sub

    Private Sub tsmAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAdd.Click
        ' This is reached from the context menu, which MouseClick enables only on class and
        ' material nodes. The dialog, the Dispose and the refresh then match tsNew_Click.
        If Me.tvMaterial.SelectedNode IsNot Nothing Then
            ' The root is excluded here, so the default class 0 is used only if a level outside 1
            ' to 3 is selected.
            If Me.tvMaterial.SelectedNode.Level <> 0 Then
                Dim myFrmLibMatAdd As frmLibraryMaterialAdd
                Dim classID As Integer = 0
                If Me.tvMaterial.SelectedNode.Level = 1 Then
                    classID = CInt(Me.tvMaterial.SelectedNode.Tag)
                End If
                If Me.tvMaterial.SelectedNode.Level = 2 Then
                    classID = CInt(Me.tvMaterial.SelectedNode.Parent.Tag)
                End If
                If Me.tvMaterial.SelectedNode.Level = 3 Then
                    classID = CInt(Me.tvMaterial.SelectedNode.Parent.Parent.Tag)
                End If
                myFrmLibMatAdd = New frmLibraryMaterialAdd(0, classID, 0)
                myFrmLibMatAdd.ShowDialog()
                myFrmLibMatAdd.Dispose()
                fillPage()
            End If
        End If
    End Sub

    Private Sub tsmEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEdit.Click
        ' MouseClick enables this item only for material nodes, and the Level test repeats that
        ' rule.
        If Me.tvMaterial.SelectedNode.Level = 2 Then
            Dim myNode As TreeNode = Me.tvMaterial.SelectedNode
            Dim myFrmLibMatAdd As frmLibraryMaterialAdd
            ' The material ID goes in the first argument, where tsNew_Click passes 0.
            myFrmLibMatAdd = New frmLibraryMaterialAdd(CType(Me.tvMaterial.SelectedNode.Tag, Integer), 0, 0)
            myFrmLibMatAdd.ShowDialog()
            myFrmLibMatAdd.Dispose()
            fillPage()
            ' myNode was taken before fillPage rebuilt the tree, and EnsureVisible is called on
            ' that same reference.
            myNode.EnsureVisible()
        End If
    End Sub

    Private Sub tsmDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDelete.Click
        If SharedStructures.userSettings.RoleID = 1 Then
            MsgBox(MessageWarningDeleteAsAdmin, MsgBoxStyle.Exclamation)
        Else
            ' Unlike the toolbar delete, this removes only the selected node from the tree instead
            ' of calling fillPage. MouseClick enables this item only on material nodes and never
            ' for RoleID 1, so the Tag here is a material ID.
            If MsgBox(MessageConfirmDelete, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                MaterialLibraryCOM.MaterialService.DeleteMaterial(CType(Me.tvMaterial.SelectedNode.Tag, Long))
                Me.tvMaterial.SelectedNode.Remove()
            End If
        End If
    End Sub

    Private Sub tsmEditStock_Click(sender As Object, e As EventArgs) Handles tsmEditStock.Click

    End Sub

    Private Sub tsbHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbHelp.Click
        Dim Translator As New HelpTranslator(Me.api)
        Translator.OpenHelp(Me.ActiveControl, "Material Library")
    End Sub

    Private Sub tsbArchive_Click(sender As Object, e As EventArgs) Handles tsbArchive.Click
        Dim myFrmMatArchive As New frmLibraryMaterialArchive
        ' The tree is rebuilt after the archive dialog closes, whatever the dialog returned.
        myFrmMatArchive.ShowDialog()
        fillPage()
    End Sub

    Private Sub tvMaterial_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvMaterial.DoubleClick
        ' This is the same edit path as tsmEdit_Click, reached by double-clicking. A selected
        ' root, class or stock node does nothing.
        If Me.tvMaterial.SelectedNode IsNot Nothing Then
            If Me.tvMaterial.SelectedNode.Level = 2 Then
                Dim myNode As TreeNode = Me.tvMaterial.SelectedNode
                Dim myFrmLibMatAdd As frmLibraryMaterialAdd
                myFrmLibMatAdd = New frmLibraryMaterialAdd(CType(Me.tvMaterial.SelectedNode.Tag, Integer), 0, 0)
                myFrmLibMatAdd.ShowDialog()
                myFrmLibMatAdd.Dispose()
                fillPage()
                myNode.EnsureVisible()
            End If
        End If
    End Sub

    Private Sub tvMaterial_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMaterial.AfterSelect
        ' Root and class nodes leave the detail panel as it was. Material and stock nodes enable
        ' the panel, and a stock node shows the fields of its parent material.
        If Me.tvMaterial.SelectedNode.Level >= 2 Then
            Dim resultMaterial As MaterialLibraryCOM.Models.MaterialLibraryManageObject
            Dim materialID As Integer = 0

            Me.scMaterial.Panel2.Enabled = True

            If Me.tvMaterial.SelectedNode.Level = 2 Then
                materialID = CInt(Me.tvMaterial.SelectedNode.Tag)
            End If
            If Me.tvMaterial.SelectedNode.Level = 3 Then
                materialID = CInt(Me.tvMaterial.SelectedNode.Parent.Tag)
            End If

            ' A Tag of 0 skips the lookup, which leaves the previous material's fields on screen.
            If materialID <> 0 Then
                resultMaterial = New MaterialLibraryCOM.MaterialService().GetMaterial(materialID)
                Me.LabelMaterialHeader.Text = HeaderMaterialName + resultMaterial.CommonName
                Me.txtCommonName.Text = resultMaterial.CommonName
                Me.txtUnifiedNumber.Text = resultMaterial.UnifiedNumber
                Me.txtASTMNumber.Text = resultMaterial.ASTM
                Me.txtSAEName.Text = resultMaterial.SAE
                ' Extra names 5 to 10 each hide both the text box and its label when blank. A
                ' material with only MaterialName5 and MaterialName7 filled shows those two rows
                ' and hides the other four.
                Me.txtMaterialName5.Visible = Not (String.IsNullOrWhiteSpace(resultMaterial.MaterialName5))
                Me.LabelMaterialName5.Visible = Not (String.IsNullOrWhiteSpace(resultMaterial.MaterialName5))
                Me.txtMaterialName5.Text = resultMaterial.MaterialName5
                Me.txtMaterialName6.Visible = Not (String.IsNullOrWhiteSpace(resultMaterial.MaterialName6))
                Me.LabelMaterialName6.Visible = Not (String.IsNullOrWhiteSpace(resultMaterial.MaterialName6))
                Me.txtMaterialName6.Text = resultMaterial.MaterialName6
                Me.txtMaterialName7.Visible = Not (String.IsNullOrWhiteSpace(resultMaterial.MaterialName7))
                Me.LabelMaterialName7.Visible = Not (String.IsNullOrWhiteSpace(resultMaterial.MaterialName7))
                Me.txtMaterialName7.Text = resultMaterial.MaterialName7
                Me.txtMaterialName8.Visible = Not (String.IsNullOrWhiteSpace(resultMaterial.MaterialName8))
                Me.LabelMaterialName8.Visible = Not (String.IsNullOrWhiteSpace(resultMaterial.MaterialName8))
                Me.txtMaterialName8.Text = resultMaterial.MaterialName8
                Me.txtMaterialName9.Visible = Not (String.IsNullOrWhiteSpace(resultMaterial.MaterialName9))
                Me.LabelMaterialName9.Visible = Not (String.IsNullOrWhiteSpace(resultMaterial.MaterialName9))
                Me.txtMaterialName9.Text = resultMaterial.MaterialName9
                Me.txtMaterialName10.Visible = Not (String.IsNullOrWhiteSpace(resultMaterial.MaterialName10))
                Me.LabelMaterialName10.Visible = Not (String.IsNullOrWhiteSpace(resultMaterial.MaterialName10))
                Me.txtMaterialName10.Text = resultMaterial.MaterialName10
                Me.txtDescription.Text = resultMaterial.Description
            End If
        End If
    End Sub

    Private Sub tvMaterial_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvMaterial.MouseClick
        ' Only right clicks are handled. The node under the pointer is selected first, so
        ' AfterSelect fills the detail panel and the menu handlers then act on that node. A click
        ' on empty space returns and leaves the menu items as they were last set.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim tn As System.Windows.Forms.TreeNode = tvMaterial.GetNodeAt(e.X, e.Y)
            If Not tn Is Nothing Then
                tvMaterial.SelectedNode = tn
            Else
                Return
            End If
            ' Only a material node enables Edit, and Delete there also needs a RoleID other than
            ' 1. Add is enabled for class and material nodes, and Edit Stock only for stock nodes.
            Select Case Me.tvMaterial.SelectedNode.Level
                Case 0 'Root
                    Me.tsmAdd.Enabled = False
                    Me.tsmEdit.Enabled = False
                    Me.tsmDelete.Enabled = False
                    Me.tsmEditStock.Enabled = False
                Case 1 'Division
                    Me.tsmAdd.Enabled = True
                    Me.tsmEdit.Enabled = False
                    Me.tsmDelete.Enabled = False
                    Me.tsmEditStock.Enabled = False
                Case 2 'Material
                    Me.tsmAdd.Enabled = True
                    Me.tsmEdit.Enabled = True
                    If SharedStructures.userSettings.RoleID = 1 Then
                        Me.tsmDelete.Enabled = False
                    Else
                        Me.tsmDelete.Enabled = True
                    End If
                    Me.tsmEditStock.Enabled = False
                Case 3 'Stock
                    Me.tsmAdd.Enabled = False
                    Me.tsmEdit.Enabled = False
                    Me.tsmDelete.Enabled = False
                    Me.tsmEditStock.Enabled = True
            End Select
        End If
    End Sub

    Sub fillPage()
        loadFlag = True 'don't run events when loading page


        ' oemID 0 and 2 show both Archive and Import, while 1 shows Archive and hides Import. Any
        ' other oemID leaves both buttons as they were.
        Select Case SharedStructures.sysOption.oemID
            Case 0
                Me.tsbArchive.Visible = True
                Me.tsbImport.Visible = True
            Case 1
                Me.tsbArchive.Visible = True
                Me.tsbImport.Visible = False
            Case 2
                Me.tsbArchive.Visible = True
                Me.tsbImport.Visible = True
        End Select


        ' A new MaterialClassesTranslator is made from the current api on every call, so a refresh
        ' after InitializeApp uses the newly created API object.
        Dim Translator As New MaterialClassesTranslator(Me.api)

        MaterialLibraryCOM.Utils.FormFunctions.fillMaterialStockTree(Me.tvMaterial, Translator)

        ' Only RoleID 1 disables the Delete button, and nothing in this class enables it again, so
        ' once disabled it stays disabled for the life of the form.
        If SharedStructures.userSettings.RoleID = 1 Then
            Me.tsbDelete.Enabled = False
        End If

    End Sub

    Private Sub tsbSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSettings.Click
        OpenPreferences()
    End Sub

    Private Sub OpenPreferences()
        Dim userPrefs As New frmUserPreferences
        Dim result As System.Windows.Forms.DialogResult
        ' Only Cancel passes True; OK or any other result passes False. Either way InitializeApp
        ' runs again, which recreates api, refills the tree and reapplies translations, even when
        ' preferences were opened from the Settings button with a working database.
        result = userPrefs.ShowDialog()
        InitializeApp(result = Windows.Forms.DialogResult.Cancel)
    End Sub

    Private Sub frmLibraryMaterial_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Window settings are saved before the overrides are reverted. The values read in
        ' HandleCommandArgs are written back only when a switch changed units or application, so a
        ' normal session keeps any change made through preferences.
        SaveWindowSettings()
        If Me.singleSession Then
            'revert settings before close when running from command line
            api.MetricMode = wasMetricMode
            api.ApplicationSetting = wasApplicationSetting
        End If
    End Sub

    Private Sub tsbAbout_Click(sender As Object, e As EventArgs) Handles tsbAbout.Click
        Dim about As New frmAbout
        about.ShowDialog()
    End Sub

    ''' <summary>
    ''' After the overwrite confirmation, an empty import list sends the user to the import dialog.
    ''' A non-empty list asks whether to resume: Yes goes straight to the import with the pending
    ''' items, and No optionally clears them and opens the import dialog. Cancelling either dialog
    ''' ends the handler before the cursor or button is changed. The handler is Async Sub, so the
    ''' window keeps handling events while the import runs.
    ''' </summary>
    Private Async Sub tsbImport_Click(sender As Object, e As EventArgs) Handles tsbImport.Click
        ' Look for data to import.  If there is some, ask if they want to import, if none, way to manually import.
        Dim result As System.Windows.Forms.DialogResult
        Dim oldText As String
        With (Me)
            If MsgBox(MessageConfirmImportOverwrite, MsgBoxStyle.YesNo, MessageConfirmImportOverwriteTitle) = MsgBoxResult.Yes Then
                If MaterialLibraryCOM.ImportMaterialsService.MaterialToImportCount() < 1 Then
                    MsgBox(MessageInfoFreshImport, MsgBoxStyle.Information, MessageInfoFreshImportTitle)
                    ' import screen with text boxes for path to FS data.
                    Dim importFeedsSpeeds As New frmFeedsSpeedsImport
                    result = importFeedsSpeeds.ShowDialog()
                    If result = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If

                Else
                    If MsgBox(MessageConfirmImportPrevious, MsgBoxStyle.YesNo, MessageConfirmImportTitle) = MsgBoxResult.No Then
                        If MsgBox(MessageConfirmImportClear, MsgBoxStyle.YesNo, MessageConfirmImportTitle) = MsgBoxResult.Yes Then
                            MaterialLibraryCOM.ImportMaterialsService.DeletePreviousImportData()
                        End If
                        Dim importFeedsSpeeds As New frmFeedsSpeedsImport
                        result = importFeedsSpeeds.ShowDialog()
                        If result = Windows.Forms.DialogResult.Cancel Then
                            Exit Sub
                        End If
                    End If
                End If

                'pass control to loop through import list of materials.
                Me.Cursor = Cursors.WaitCursor
                Me.SuspendLayout()
                oldText = Me.tsbImport.Text
                ' The button is disabled and relabelled in bold so it cannot start a second import
                ' while the Await below lets other events run.
                Me.tsbImport.Enabled = False
                Me.tsbImport.Text = LabelImporting
                Me.tsbImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                Me.ResumeLayout()

                ' Need Dictionary of OpCodes and Machine Duties.
                Dim machineTranslator = New MachineDutiesTranslator(api)
                ' Both dictionaries are built on the UI thread from api before Task.Run, and the
                ' background import receives only the finished objects.
                Dim machineDictionary = machineTranslator.CreateDictionary
                ' Need Dictionary of OpCodes and Tool Names.
                Dim toolTranslator = New MaterialToolNamesTranslator(api)
                Dim toolDictionary = toolTranslator.CreateDictionary

                Dim pStatus As New ProgressStatus
                ' Progress(Of T) captures the UI thread's synchronization context when created
                ' here. Each report from the background import therefore runs this lambda on the
                ' UI thread, where pStatus was created.
                Dim progress = New Progress(Of MaterialLibraryCOM.Models.ProgressHolder)(
                    Sub(value)
                        pStatus.UpdateProgress(value.progress, value.status)
                    End Sub)
                pStatus.Show()

                'import results is a list of materials that failed to import
                Dim importResults As List(Of Exception)
                Try
                    ' Task.Run moves importSFData to a thread-pool thread, and Await resumes on
                    ' the UI thread, so the code after it can touch controls directly.
                    importResults = Await Task.Run(Of List(Of Exception))(
                    Function()
                        Return MaterialLibraryCOM.FeedsSpeedsService.importSFData(progress, True, MessageStatusUpdateImportProgress, machineDictionary, toolDictionary)
                    End Function)
                Catch ex As Exception
                    ' An import that throws is reported as a failed one.
                    importResults = New List(Of Exception) From {ex}
                End Try

                ' A non-empty list gives the partial-failure warning, and the success message
                ' below follows in every case. A single exception caught above counts as one
                ' failure.
                If importResults.Count > 0 Then
                    System.Windows.Forms.MessageBox.Show(MessageWarningFailedImportPartial)
                End If


                Me.SuspendLayout()
                ' The button gets back its saved text and regular font, undoing the changes made
                ' before the import.
                Me.tsbImport.Enabled = True
                Me.tsbImport.Text = oldText
                Me.tsbImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                Me.ResumeLayout()

                ' The status window is set to 100 with the success text just before it is closed.
                pStatus.UpdateProgress(100, MessageImportSuccess)
                pStatus.Close()

                System.Windows.Forms.MessageBox.Show(MessageImportSuccess)
                ' The tree is rebuilt after the import, and the wait cursor is reset only once
                ' that has finished.
                fillPage()
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End If
        End With
        Exit Sub

    End Sub

End Class
