''' <summary>
''' A dialog that scales stored speeds and feeds by percentages for the material, tool, machine duty
''' and operation IDs passed to its constructor. Each ID can instead be replaced by 0 through its
''' global checkbox. The constructor translates captions when a translation exists, then stores the
''' IDs. The step buttons move the percentage controls by 10 within their limits. Update turns the
''' percentages into multipliers, calls the feed-speed service, and closes the form whether or not
''' the call succeeded.
''' </summary>
Public Class frmFeedsSpeedsGlobalChange
    ''' <summary>
    ''' Shown when the global update throws; replaced by translated text when a translation exists.
    ''' </summary>
    Private MessageWarningUpdateFailed As String = "Failed to update Feeds and Speeds. Your database may contain materials without any data."
    Private MaterialID As Long
    Private ToolNameID As Long
    Private MachineDutyID As Long
    Private OpID As Long
    Private api As New MaterialLibraryCOM.APIUtils("", False)

    Public Sub New(passMaterialID As Long, passToolNameID As Long, passMachineDutyID As Long, passOpID As Long)
        InitializeComponent()
        TranslateInterface()

        MaterialID = passMaterialID
        ToolNameID = passToolNameID
        MachineDutyID = passMachineDutyID
        OpID = passOpID
    End Sub

    Private Sub TranslateInterface()
        Dim translator As New InterfaceTranslator(api, "FeedsSpeedsGlobalChange")
        If translator.Exists() Then
            Me.Text = translator.TranslateSingleValue("FormTitle")
            lblWarning.Text = translator.TranslateSingleValue("lblWarning.Text")
            chkGlobalDuty.Text = translator.TranslateSingleValue("chkGlobalDuty.Text")
            chkGlobalMaterial.Text = translator.TranslateSingleValue("chkGlobalMaterial.Text")
            chkGlobalOp.Text = translator.TranslateSingleValue("chkGlobalOp.Text")
            chkGlobalTool.Text = translator.TranslateSingleValue("chkGlobalTool.Text")
            gbFeed.Text = translator.TranslateSingleValue("gbFeed.Text")
            gbSpeed.Text = translator.TranslateSingleValue("gbSpeed.Text")
            btnCancel.Text = translator.TranslateSingleValue("btnCancel.Text")
            btnUpdate.Text = translator.TranslateSingleValue("btnUpdate.Text")
            MessageWarningUpdateFailed = translator.TranslateSingleValue("MessageWarningUpdateFailed")
        End If
    End Sub

    Private Sub btnUpSpeed_Click(sender As Object, e As EventArgs) Handles btnUpSpeed.Click
        ' Clamping to Maximum keeps the assignment within the control's range, since NumericUpDown
        ' throws for an out-of-range Value.
        nudChangeSpeed.Value = If(nudChangeSpeed.Maximum < nudChangeSpeed.Value + CDec(10), nudChangeSpeed.Maximum, nudChangeSpeed.Value + CDec(10))
    End Sub
    Private Sub btnDownSpeed_Click(sender As Object, e As EventArgs) Handles btnDownSpeed.Click
        ' Same 10-step rule downward, clamped to Minimum.
        nudChangeSpeed.Value = If(nudChangeSpeed.Minimum > nudChangeSpeed.Value - CDec(10), nudChangeSpeed.Minimum, nudChangeSpeed.Value - CDec(10))
    End Sub

    Private Sub btnUpFeed_Click(sender As Object, e As EventArgs) Handles btnUpFeed.Click
        nudChangeFeed.Value = If(nudChangeFeed.Maximum < nudChangeFeed.Value + CDec(10), nudChangeFeed.Maximum, nudChangeFeed.Value + CDec(10))
    End Sub
    Private Sub btnDownFeed_Click(sender As Object, e As EventArgs) Handles btnDownFeed.Click
        nudChangeFeed.Value = If(nudChangeFeed.Minimum > nudChangeFeed.Value - CDec(10), nudChangeFeed.Minimum, nudChangeFeed.Value - CDec(10))
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        PerformGlobalUpdate()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub PerformGlobalUpdate()
        ' A checked box sends 0 in place of that ID. The fields themselves are overwritten, but
        ' the form closes right after this call.
        MaterialID = If(chkGlobalMaterial.Checked, 0, MaterialID)
        ToolNameID = If(chkGlobalTool.Checked, 0, ToolNameID)
        MachineDutyID = If(chkGlobalDuty.Checked, 0, MachineDutyID)
        OpID = If(chkGlobalOp.Checked, 0, OpID)
        ' Percentage becomes a multiplier: 20 gives 1.2, and -10 gives 0.9.
        Dim passSpeedChange As Decimal = 1 + nudChangeSpeed.Value / 100
        Dim passFeedChange As Decimal = 1 + nudChangeFeed.Value / 100
        Try
            MaterialLibraryCOM.MaterialFeedSpeedService.UpdateSpeedFeedGlobally(MaterialID, ToolNameID, MachineDutyID, OpID, CDbl(passSpeedChange), CDbl(passFeedChange))
        Catch ex As Exception
            ' The exception goes no further after the message, so btnUpdate_Click still closes the
            ' form.
            MessageBox.Show(MessageWarningUpdateFailed)
        End Try
    End Sub
End Class
