Imports MaterialLibraryCOM
Imports MaterialLibraryCOM.Models

''' <summary>
''' Creates a machine duty under a new name by copying the selected duty's values for every material
''' and operation.
''' </summary>
Public Class frmFeedsSpeedsMachineDuty
    'Added this Nov 2020
    Dim MessageStatusDuplicateDutyProgress As String = "Duplicating values for all materials, operations, and tools."

    Dim MessageWarningFailedAdd As String = "Ran into an issue while adding this class."
    Dim MessageSuccessAdd As String = "Material Duty has been created successfully!"
    Dim MessageConfirmAdd As String = "Are you sure you want to add this Machine Duty?  This will duplicate the currently selected Machine Duty's values for every Material and Operation in the library under a new name."
    Dim MessageWarningBlankName As String = "You have to enter a new Machine Duty Name to continue!"

    'Add - pass the class name and feed rates will be added for all materials, and operations.
    Public machineDutyID As Integer = 0
    ''' <summary>
    ''' Only the add path does any work. When this is False, Create just closes the form.
    ''' </summary>
    Private AddClass As Boolean = True ' for add. CHANGES code depending on if it 'add' or 'edit'.

    Private api As New APIUtils("", False) 'This is necessary to call the library functions.
    Public Sub New(ByVal passClassName As String, ByVal passMachineDutyID As Integer, Optional ByVal passAddClass As Boolean = True)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TranslateInterface()

        machineDutyID = passMachineDutyID
        AddClass = passAddClass
    End Sub

    Private Sub TranslateInterface()
        Dim translator As New InterfaceTranslator(api, "FeedsSpeedsMachineDuty")

        If translator.Exists Then
            Me.Text = translator.TranslateSingleValue("FormTitle-Add")
            Me.lblName.Text = translator.TranslateSingleValue("lblName-Add.Text")
            Me.btnCancel.Text = translator.TranslateSingleValue("btnCancel-Add.Text")
            Me.btnCreate.Text = translator.TranslateSingleValue("btnCreate-Add.Text")
            Me.MessageWarningFailedAdd = translator.TranslateSingleValue("MessageWarningFailed-Add")
            Me.MessageSuccessAdd = translator.TranslateSingleValue("MessageSuccess-Add")
            Me.MessageConfirmAdd = translator.TranslateSingleValue("MessageConfirm-Add")
            Me.MessageWarningBlankName = translator.TranslateSingleValue("MessageWarningBlankName-Add")

            Me.MessageStatusDuplicateDutyProgress = translator.TranslateSingleValue("MessageStatusDuplicateDutyProgress")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Async Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click

        ' Only an empty string is refused. A name made of spaces passes.
        If txtClassName.Text = "" Then
            MsgBox(MessageWarningBlankName, MsgBoxStyle.Critical)
            txtClassName.Focus()
            Exit Sub
        End If

        'Setup new status window
        Dim progressWindow As New ProgressStatus()
        ' The Progress is created on the UI thread, so callbacks from the background task run
        ' there and can update the status window.
        Dim progress = New Progress(Of ProgressHolder)(Sub(value)
                                                           progressWindow.UpdateProgress(value.progress, value.status)
                                                       End Sub)

        If AddClass = True Then
            ' Answering No leaves the dialog open with the name kept.
            If MsgBox(MessageConfirmAdd, vbYesNo) = vbYes Then
                Dim service As New MaterialFeedSpeedService()
                Dim added As Boolean = False

                '----------------------------
                ' New style code, added Nov 2020
                '----------------------------
                Try
                    ' Disabling the form blocks a second Create click or edits while the copy
                    ' runs.
                    Me.Enabled = False
                    progressWindow.Show()

                    ' Task.Run keeps the UI responsive. Exceptions thrown by AddDutyClass
                    ' resurface at Await and are caught below.
                    Await Task.Run(Sub() service.AddDutyClass(txtClassName.Text, machineDutyID, progress, MessageStatusDuplicateDutyProgress))
                    added = True
                Catch ex As Exception
                    MsgBox(MessageWarningFailedAdd, vbExclamation)
                End Try

                ' Reached after either success or a caught failure, so the form is always
                ' re-enabled and the status window closed. After a failure the dialog stays open.
                Me.Enabled = True
                progressWindow.Close()
                If added Then
                    MsgBox(MessageSuccessAdd)
                    Me.Close() 'close form
                End If
            End If
        Else
            Me.Close() 'close form
        End If
    End Sub
End Class
