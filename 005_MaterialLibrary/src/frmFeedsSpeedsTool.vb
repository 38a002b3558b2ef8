' A dialog that either adds a tool or deletes one, chosen by a flag passed to the constructor. The
' constructor stores the tool, material, operation and duty IDs, then labels the form from a
' translator if a translation exists, or from built-in English text if not. btnAction_Click checks
' the name and turns each checked "every" box into an ID of 0. It then runs the matching
' MaterialFeedSpeedService call on a background task, disabling the form and showing a progress
' window. On success it reports and closes; on an exception it re-enables the form and shows the
' error.
Imports MaterialLibraryCOM
Imports MaterialLibraryCOM.Models

Public Class frmFeedsSpeedsTool
    ''' <summary>
    ''' In delete mode the name is shown read-only, and the ID is passed to both the add and delete
    ''' service calls.
    ''' </summary>
    Public originalToolName As String = ""
    Public originalToolNameID As Integer = 0
    ''' <summary>
    ''' Each of these IDs is sent as is unless its "every" box is checked. opID has no such box and
    ''' is always passed through.
    ''' </summary>
    Public materialID As Integer = 0
    Public opID As Integer = 0
    Public machineDutyID As Integer = 0

    ''' <summary>
    ''' True selects add mode and False selects delete mode. The constructor sets it before any
    ''' labels are chosen.
    ''' </summary>
    Private AddTool As Boolean = True
    ''' <summary>
    ''' Used only to build the InterfaceTranslator.
    ''' </summary>
    Private api = New MaterialLibraryCOM.APIUtils("", False)

    ''' <summary>
    ''' Built-in English messages. SetupNaming overwrites them when a translation exists, so
    ''' btnAction_Click shows whichever text was loaded.
    ''' </summary>
    Private ValidationBlankName = "You must enter a Tool Name to continue!"
    Private MessageSuccess As String = "Tool Material has been edited successfully!"
    Private MessageWarningDelete As String = "Are you sure you want to delete this tool?  This operation cannot be undone!"
    Private MessageProgressToolAdd As String = "Adding Tool."
    Private MessageProgressToolDelete As String = "Deleting Tool."

    ''' <summary>
    ''' InitializeComponent must run first because TranslateInterface writes to the controls. The
    ''' fields must be set before the call because it reads AddTool and originalToolName.
    ''' </summary>
    Public Sub New(passToolName As String, passToolNameID As Integer, passMaterialID As Integer, passOpID As Integer, passMachineDutyID As Integer, Optional passAddTool As Boolean = True)
        InitializeComponent()

        'Get Current Tool Name
        originalToolName = passToolName
        originalToolNameID = passToolNameID

        'For use with Adding Tool
        materialID = passMaterialID
        opID = passOpID
        machineDutyID = passMachineDutyID

        'Get if adding or deleting tool
        AddTool = passAddTool

        TranslateInterface()
    End Sub


    Private Sub TranslateInterface()
        Dim translator = New InterfaceTranslator(api, "FeedsSpeedsTool")
        ' If no "FeedsSpeedsTool" translation exists, the built-in English setup for the current
        ' mode is used instead.
        If translator.Exists() Then
            SetupNaming(AddTool, translator)
        Else
            If AddTool Then
                SetupAdd()
            Else
                SetupDelete(originalToolName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keys are built by appending the mode. For example, add mode looks up "lblName-Add.Text" and
    ''' delete mode looks up "lblName-Delete.Text".
    ''' </summary>
    Private Sub SetupNaming(addTool As Boolean, ByRef translator As InterfaceTranslator)
        Dim action = If(addTool, "Add", "Delete")

        Me.Text = translator.TranslateSingleValue(String.Format("FormTitle-{0}", action))
        lblName.Text = translator.TranslateSingleValue(String.Format("lblName-{0}.Text", action))
        btnCancel.Text = translator.TranslateSingleValue(String.Format("btnCancel-{0}.Text", action))
        btnAction.Text = translator.TranslateSingleValue(String.Format("btnAction-{0}.Text", action))

        chkGlobalMaterial.Text = translator.TranslateSingleValue(String.Format("chkGlobalMaterial-{0}.Text", action))
        chkGlobalDuty.Text = translator.TranslateSingleValue(String.Format("chkGlobalDuty-{0}.Text", action))

        'Validation and Warnings to Use translated values when complete
        ValidationBlankName = translator.TranslateSingleValue(String.Format("ValidationBlankName-{0}", action))
        MessageSuccess = translator.TranslateSingleValue(String.Format("MessageSuccess-{0}", action))
        ' The warning and both progress keys are fixed, not mode-based, so all of them are loaded
        ' in either mode.
        MessageWarningDelete = translator.TranslateSingleValue("MessageWarning-Delete")

        'Progress Messages
        MessageProgressToolAdd = translator.TranslateSingleValue("MessageProgressTool-Add")
        MessageProgressToolDelete = translator.TranslateSingleValue("MessageProgressTool-Delete")

        ' The name can be edited only when adding. When deleting, it shows the original name and
        ' cannot be changed.
        txtToolName.Enabled = action.Equals("Add")
        If Not addTool Then
            txtToolName.Text = originalToolName
        End If

    End Sub

    ''' <summary>
    ''' btnCancel and the message fields keep their defaults here.
    ''' </summary>
    Private Sub SetupAdd()
        Me.Text = "Add Tool"
        lblName.Text = "New Tool Name: "
        txtToolName.Enabled = True
        chkGlobalMaterial.Text = "Add for every Material?"
        chkGlobalDuty.Text = "Add for every Machine Duty?"

        btnAction.Text = "Create"
    End Sub

    Private Sub SetupDelete(passToolName As String)
        Me.Text = "Delete Tool"
        lblName.Text = "Delete Tool Named: "
        txtToolName.Text = passToolName
        txtToolName.Enabled = False
        chkGlobalMaterial.Text = "Delete for every Material?"
        chkGlobalDuty.Text = "Delete for every Machine Duty?"

        btnAction.Text = "Delete"
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Async Sub btnAction_Click(sender As Object, e As EventArgs) Handles btnAction.Click
        ' Only a completely empty name is rejected; a name made only of spaces passes this check.
        If txtToolName.Text = "" Then
            MsgBox(ValidationBlankName, MsgBoxStyle.Critical)
            txtToolName.Focus()
            Return
        End If

        Dim globalMaterial = (chkGlobalMaterial.CheckState = CheckState.Checked)
        ' A checked box sends 0 in place of the stored ID. For example, with materialID 7 and the
        ' box checked, passMaterialID is 0.
        Dim passMaterialID = If(globalMaterial, 0, materialID)

        Dim globalDuty = (chkGlobalDuty.CheckState = CheckState.Checked)
        Dim passMachineDutyID = If(globalDuty, 0, machineDutyID)

        Dim progressWindow = New ProgressStatus()
        ' Progress is created on the UI thread, so each report from the background task is posted
        ' back to that thread before it updates the window.
        Dim progress As New Progress(Of ProgressHolder)(Sub(value)
                                                           progressWindow.UpdateProgress(value.progress, value.status)
                                                       End Sub)

        If AddTool Then
            ' Disabling the form stops a second click while the call is awaited.
            Me.Enabled = False
            progressWindow.Show()
            Try
                Await Task.Run(Sub() MaterialFeedSpeedService.AddTool(originalToolNameID, txtToolName.Text, passMaterialID, passMachineDutyID, opID, progress, MessageProgressToolAdd))
            Catch ex As Exception
                ' A failure is reported and the dialog stays open.
                Me.Enabled = True
                progressWindow.Close()
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Return
            End Try
            Me.Enabled = True
            progressWindow.Close()

            MsgBox(MessageSuccess)

            Me.Close()
        Else
            ' Deleting needs a Yes confirmation. Answering No does nothing, and the dialog stays
            ' open.
            If MsgBox(MessageWarningDelete, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Enabled = False
                progressWindow.Show()
                Try
                    ' The argument order differs from AddTool: the material ID comes first and the
                    ' tool ID second, and the name text is not passed.
                    Await Task.Run(Sub() MaterialFeedSpeedService.DeleteTool(passMaterialID, originalToolNameID, passMachineDutyID, opID, progress, MessageProgressToolDelete))
                Catch ex As Exception
                    Me.Enabled = True
                    progressWindow.Close()
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    Return
                End Try
                ' The form is re-enabled before the success message so the dialog can close
                ' normally.
                Me.Enabled = True
                progressWindow.Close()

                MsgBox(MessageSuccess)

                Me.Close()
            End If

        End If

    End Sub

End Class
