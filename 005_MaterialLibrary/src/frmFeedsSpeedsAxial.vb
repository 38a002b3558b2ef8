' Shows the axial depth-of-cut rows (axial percent buried against feed rate percent) for one
' material, tool name, machine duty and operation, and lets the user add, edit or delete them. The
' constructor translates the labels, then stores the four IDs that every later call uses. On load,
' the grid columns are built and fillPage reads the rows from MaterialFeedSpeedService. New and
' Edit open frmFeedsSpeedsAxialEdit modally and reload afterwards. Delete confirms, removes the
' selected row and reloads. Each checked global box sends 0 in place of its ID to the edit form or
' the delete call.
Imports MaterialLibraryCOM
Imports MaterialLibraryCOM.Utils
Imports SharedStructures

Public Class frmFeedsSpeedsAxial
    ''' <summary>
    ''' English default, replaced only when a translation for this form exists.
    ''' </summary>
    Private MessageConfirmDelete As String = "Are you sure you wish to delete this item?  This action cannot be undone!"
    ''' <summary>
    ''' OpID is 9 when the caller omits it. Labels are translated before the IDs are stored, because
    ''' translation does not use them.
    ''' </summary>
    Public Sub New(ByVal passMaterialID As Long, ByVal passToolNameID As Long, ByVal passMachineDutyID As Long, Optional ByVal passOpID As Long = 9)

        ' This call is required by the designer.
        InitializeComponent()

        Call TranslateInterface()

        Me.MaterialID = passMaterialID
        Me.ToolNameID = passToolNameID
        Me.MachineDutyID = passMachineDutyID
        Me.OpID = passOpID

    End Sub

    Private Sub TranslateInterface()

        Dim interfaceTranslator = New InterfaceTranslator(api, "FeedsSpeedsAxial")

        ' With no translation, the designer text and the English delete message stay as they are.
        If interfaceTranslator.Exists() Then
            Me.Text = interfaceTranslator.TranslateSingleValue("FormTitle")
            lblDesc.Text = interfaceTranslator.TranslateSingleValue("lblDesc.Text")
            btnClose.Text = interfaceTranslator.TranslateSingleValue("btnClose.Text")
            btnDelete.Text = interfaceTranslator.TranslateSingleValue("btnDelete.Text")
            btnEdit.Text = interfaceTranslator.TranslateSingleValue("btnEdit.Text")
            btnNew.Text = interfaceTranslator.TranslateSingleValue("btnNew.Text")
            MessageConfirmDelete = interfaceTranslator.TranslateSingleValue("MessageConfirmDelete")
            lblWarning.Text = interfaceTranslator.TranslateSingleValue("lblWarning.Text")
            chkGlobalDuty.Text = interfaceTranslator.TranslateSingleValue("chkGlobalDuty.Text")
            chkGlobalMaterial.Text = interfaceTranslator.TranslateSingleValue("chkGlobalMaterial.Text")
            chkGlobalTool.Text = interfaceTranslator.TranslateSingleValue("chkGlobalTool.Text")

        End If
    End Sub

    Public MaterialID As Long
    Public ToolNameID As Long
    Public MachineDutyID As Long
    Public OpID As Long
    Private api As APIUtils = New APIUtils("", False)

    Private Sub frmFeedsSpeedsAxial_Load(ByVal sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' AxialMeasureID is added first, so it becomes cell index 0, which Edit and Delete read as
        ' the record key.
        Call FormFunctions.addDGTextColumn(dgAxial, "AxialMeasureID", "AxialMeasureID", 0, True, False, False)
        Call FormFunctions.addDGTextColumn(dgAxial, "AxialPercentBuried", "Axial % Buried", 100, True, True, False)
        Call FormFunctions.addDGTextColumn(dgAxial, "FeedRatePercent", "Feed Rate %", 100, True, True, True)
        ' The columns must exist before fillPage binds the table.
        Call fillPage()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, e As System.EventArgs) Handles btnDelete.Click

        ' Any answer other than No goes on to delete, and with YesNo that means only Yes.
        If MsgBox(MessageConfirmDelete, MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
            'confirm
            Dim passMaterialId As Long
            Dim passToolNameId As Long
            Dim passMachineDutyId As Long
            Dim passOpId As Long

            If (chkGlobalMaterial.Checked = True) Then
                passMaterialId = 0
            Else
                passMaterialId = MaterialID
            End If

            If (chkGlobalTool.Checked = True) Then
                passToolNameId = 0
            Else
                passToolNameId = ToolNameID
            End If

            If (chkGlobalDuty.Checked = True) Then
                passMachineDutyId = 0
            Else
                passMachineDutyId = MachineDutyID
            End If

            passOpId = OpID

            ' If any ID was zeroed by a global box, the scoped overload receives all the IDs. For
            ' example, with chkGlobalMaterial checked, passMaterialId is 0 and the five-argument
            ' call runs. Otherwise only the measure ID is passed.
            If (passMaterialId = 0) Or (passToolNameId = 0) Or (passMachineDutyId = 0) Then
                ' CurrentRow is always present here, because fillPage disables Delete when the
                ' grid has no rows.
                MaterialFeedSpeedService.DeleteAxialDOC(CType(dgAxial.CurrentRow.Cells(0).Value.ToString(), Long), passMaterialId, passToolNameId, passMachineDutyId,
                                                       passOpId)
            Else
                MaterialFeedSpeedService.DeleteAxialDOC(CType(dgAxial.CurrentRow.Cells(0).Value.ToString(), Long))
            End If

            'now update the table
            fillPage()

        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, e As System.EventArgs) Handles btnNew.Click

        Dim passMaterialId As Long
        Dim passToolNameId As Long
        Dim passMachineDutyId As Long
        Dim passOpId As Long

        If (chkGlobalMaterial.Checked = True) Then
            passMaterialId = 0
        Else
            passMaterialId = MaterialID
        End If

        If (chkGlobalTool.Checked = True) Then
            passToolNameId = 0
        Else
            passToolNameId = ToolNameID
        End If

        If (chkGlobalDuty.Checked = True) Then
            passMachineDutyId = 0
        Else
            passMachineDutyId = MachineDutyID
        End If

        passOpId = OpID

        ' The edit form gets 0 as its first argument, where Edit passes the selected row's
        ' AxialMeasureID.
        Dim newForm As New frmFeedsSpeedsAxialEdit(0, passMaterialId, passToolNameId, passMachineDutyId, passOpId)

        ' ShowDialog blocks until the edit form closes, so the fillPage after it shows any saved
        ' change.
        newForm.ShowDialog()
        Call fillPage()
    End Sub
    ''' <summary>
    ''' Uses the same global-box substitution as New, plus the key of the selected row.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        Dim passMaterialId As Long
        Dim passToolNameId As Long
        Dim passMachineDutyId As Long
        Dim passOpId As Long

        If (chkGlobalMaterial.Checked = True) Then
            passMaterialId = 0
        Else
            passMaterialId = MaterialID
        End If

        If (chkGlobalTool.Checked = True) Then
            passToolNameId = 0
        Else
            passToolNameId = ToolNameID
        End If

        If (chkGlobalDuty.Checked = True) Then
            passMachineDutyId = 0
        Else
            passMachineDutyId = MachineDutyID
        End If

        passOpId = OpID

        Dim newForm As New frmFeedsSpeedsAxialEdit(CType(dgAxial.CurrentRow.Cells(0).Value.ToString(), Long), passMaterialId,
                                                   passToolNameId, passMachineDutyId, passOpId)
        newForm.ShowDialog()
        Call fillPage()
    End Sub

    ''' <summary>
    ''' Queries with the stored IDs and ignores the global boxes. Edit and Delete are enabled only
    ''' when rows come back. For example, 0 rows disables both, which keeps the handlers from
    ''' reading CurrentRow on an empty grid.
    ''' </summary>
    Public Sub fillPage()

        Dim output As DataSet
        output = MaterialFeedSpeedService.GetAxialDOC(MaterialID, ToolNameID, MachineDutyID, OpID)
        dgAxial.DataSource = output.Tables(0)

        If output.Tables(0).Rows.Count = 0 Then
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        Else
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        End If
    End Sub

End Class
