Imports MaterialLibraryCOM
Imports MaterialLibraryCOM.Models

''' <summary>
''' The feeds and speeds of one material, machine duty, operation and tool. The grid shows the five
''' values of that choice under the operation's labels; Save stores them. The other buttons open the
''' axial, global change, machine duty and tool dialogs for the current choice.
''' </summary>
Public Class frmFeedsSpeeds
    Private MessageSuccessSave As String = "Feeds and Speeds have been saved."
    Private MessageWarningNoTool As String = "Please select a tool first."

    ''' <summary>
    ''' The IDs asked for by the caller, in the order material, tool, machine duty, operation. A
    ''' missing or unreadable ID is 0 and leaves the first entry of that list selected.
    ''' </summary>
    Public MaterialID As Integer = 0
    Public ToolNameID As Integer = 0
    Public MachineDutyID As Integer = 0
    Public OpID As Integer = 0

    'this is used to skip the list events while the lists are filled
    Public loadFlag As Boolean = True

    Private api As New APIUtils("", False) 'This is necessary to call the library functions.

    Public Sub New(ByVal params As String())
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        TranslateInterface()

        MaterialID = ReadID(params, 0)
        ToolNameID = ReadID(params, 1)
        MachineDutyID = ReadID(params, 2)
        OpID = ReadID(params, 3)
    End Sub

    Private Shared Function ReadID(ByVal params As String(), ByVal index As Integer) As Integer
        If params Is Nothing OrElse params.Length <= index Then Return 0
        Return CInt(Val(params(index)))
    End Function

    Private Sub TranslateInterface()
        Dim translator As New InterfaceTranslator(api, "FeedsSpeeds")

        If translator.Exists Then
            Me.Text = translator.TranslateSingleValue("FormTitle")
            lblMaterial.Text = translator.TranslateSingleValue("lblMaterial.Text")
            lblDuty.Text = translator.TranslateSingleValue("lblDuty.Text")
            lblOperation.Text = translator.TranslateSingleValue("lblOperation.Text")
            lblTool.Text = translator.TranslateSingleValue("lblTool.Text")
            btnSave.Text = translator.TranslateSingleValue("btnSave.Text")
            btnAxial.Text = translator.TranslateSingleValue("btnAxial.Text")
            btnGlobalChange.Text = translator.TranslateSingleValue("btnGlobalChange.Text")
            btnNewDuty.Text = translator.TranslateSingleValue("btnNewDuty.Text")
            btnAddTool.Text = translator.TranslateSingleValue("btnAddTool.Text")
            btnDeleteTool.Text = translator.TranslateSingleValue("btnDeleteTool.Text")
            btnClose.Text = translator.TranslateSingleValue("btnClose.Text")
            MessageSuccessSave = translator.TranslateSingleValue("MessageSuccessSave")
            MessageWarningNoTool = translator.TranslateSingleValue("MessageWarningNoTool")
        End If
    End Sub

    Private Sub frmFeedsSpeeds_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadFlag = True
        SpeedsFeeds.fillMaterialList(cboMaterial, MaterialID)
        SpeedsFeeds.fillDutyClass(cboDuty, MachineDutyID)
        SpeedsFeeds.fillOpClass(cboOperation, OpID)
        ' The tool list is still empty here, so the requested tool is kept aside.
        Dim requestedTool As Integer = ToolNameID
        ReadSelection()
        SpeedsFeeds.fillToolList(cboTool, OpID, requestedTool, MaterialID, MachineDutyID)
        loadFlag = False
        fillPage()
    End Sub

    ''' <summary>
    ''' Takes the IDs of the current choice from the lists; an empty list gives 0.
    ''' </summary>
    Private Sub ReadSelection()
        MaterialID = If(cboMaterial.SelectedValue Is Nothing, 0, CInt(cboMaterial.SelectedValue))
        MachineDutyID = If(cboDuty.SelectedValue Is Nothing, 0, CInt(cboDuty.SelectedValue))
        OpID = If(cboOperation.SelectedValue Is Nothing, 0, CInt(cboOperation.SelectedValue))
        ToolNameID = If(cboTool.SelectedValue Is Nothing, 0, CInt(cboTool.SelectedValue))
    End Sub

    ''' <summary>
    ''' Shows the five values of the current choice, headed by the operation's translated labels. A
    ''' label left blank hides its value. A choice without a row shows an empty one, which Save adds.
    ''' </summary>
    Public Sub fillPage()
        ReadSelection()

        Dim output As DataSet = MaterialFeedSpeedService.GetSpeedFeed(MaterialID, ToolNameID, MachineDutyID, OpID)
        Dim table As DataTable = output.Tables(0)
        If table.Rows.Count = 0 Then table.Rows.Add(table.NewRow())
        dgSpeedsFeeds.DataSource = table
        dgSpeedsFeeds.Columns("SpeedFeedID").Visible = False

        Dim labels As MaterialSpeedFeedOpLabel = MaterialFeedSpeedService.GetMaterialSFOpLabel(OpID)
        With New OperationLabelsTranslator(api)
            .TranslateLabels(labels)
        End With
        Dim headers As String() = {labels.Label1, labels.Label2, labels.Label3, labels.Label4, labels.Label5}
        For i As Integer = 0 To 4
            With dgSpeedsFeeds.Columns("Value" & (i + 1))
                .HeaderText = headers(i)
                .Visible = Not String.IsNullOrWhiteSpace(headers(i))
            End With
        Next
    End Sub

    Private Sub cboOperation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOperation.SelectedIndexChanged
        If loadFlag Then Exit Sub
        ' Each operation has its own tools.
        loadFlag = True
        SpeedsFeeds.fillToolList(cboTool, CInt(cboOperation.SelectedValue), 0, MaterialID, MachineDutyID)
        loadFlag = False
        fillPage()
    End Sub

    Private Sub cboSelection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMaterial.SelectedIndexChanged, cboDuty.SelectedIndexChanged, cboTool.SelectedIndexChanged
        If loadFlag Then Exit Sub
        fillPage()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If ToolNameID = 0 Then
            MsgBox(MessageWarningNoTool, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        dgSpeedsFeeds.EndEdit()
        Dim row As DataRow = CType(dgSpeedsFeeds.DataSource, DataTable).Rows(0)
        MaterialFeedSpeedService.SaveSpeedFeed(MaterialID, ToolNameID, MachineDutyID, OpID,
                                               row("Value1"), row("Value2"), row("Value3"), row("Value4"), row("Value5"))
        fillPage()
        MsgBox(MessageSuccessSave)
    End Sub

    Private Sub btnAxial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAxial.Click
        Dim axial As New frmFeedsSpeedsAxial(MaterialID, ToolNameID, MachineDutyID, OpID)
        axial.ShowDialog(Me)
        fillPage()
    End Sub

    Private Sub btnGlobalChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGlobalChange.Click
        Dim globalChange As New frmFeedsSpeedsGlobalChange(MaterialID, ToolNameID, MachineDutyID, OpID)
        globalChange.ShowDialog(Me)
        fillPage()
    End Sub

    Private Sub btnNewDuty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewDuty.Click
        ' The new duty copies the values of the duty selected now.
        Dim machineDuty As New frmFeedsSpeedsMachineDuty(cboDuty.Text, MachineDutyID)
        machineDuty.ShowDialog(Me)
        loadFlag = True
        SpeedsFeeds.fillDutyClass(cboDuty, MachineDutyID)
        loadFlag = False
        fillPage()
    End Sub

    Private Sub btnAddTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTool.Click
        OpenToolDialog(True)
    End Sub

    Private Sub btnDeleteTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteTool.Click
        If ToolNameID = 0 Then
            MsgBox(MessageWarningNoTool, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        OpenToolDialog(False)
    End Sub

    Private Sub OpenToolDialog(ByVal addTool As Boolean)
        Dim tool As New frmFeedsSpeedsTool(cboTool.Text, ToolNameID, MaterialID, OpID, MachineDutyID, addTool)
        tool.ShowDialog(Me)
        loadFlag = True
        SpeedsFeeds.fillToolList(cboTool, OpID, ToolNameID, MaterialID, MachineDutyID)
        loadFlag = False
        fillPage()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
