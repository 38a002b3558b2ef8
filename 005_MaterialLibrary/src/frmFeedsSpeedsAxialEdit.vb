' Edits one axial depth-of-cut entry, a buried-percentage and feed-rate-percentage pair, in a
' dialog. The constructor stores the record and key IDs. Load fills the two spinners only when an
' existing record ID was passed. Save rejects zero values, then inserts the entry when the record
' ID is 0 or updates it otherwise, and closes the form.
Imports MaterialLibraryCOM

Public Class frmFeedsSpeedsAxialEdit
    ''' <summary>
    ''' This default is kept unless TranslateInterface finds a translation.
    ''' </summary>
    Dim MessageWarningNoZero As String = "You cannot define a ''0'' for these values"

    Public axialMeasureID As Long = 0
    Public MaterialID As Long = 0 'for insert
    Public ToolNameID As Long = 0 'for insert
    Public MachineDutyID As Long = 0 'for insert
    Public OpID As Long = 0 'for insert

    Private api As New APIUtils("", False) 'This is necessary to call the library functions.
    ''' <summary>
    ''' If the caller omits passOpID, OpID becomes 9, not the field's initial 0, because this
    ''' assignment runs after the field initializers.
    ''' </summary>
    Public Sub New(Optional ByVal passAxialMeasureID As Long = 0, Optional ByVal passMaterialID As Long = 0, Optional ByVal passToolNameID As Long = 0, Optional ByVal passMachineDutyID As Long = 0, Optional ByVal passOpID As Long = 9)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TranslateInterface()

        ' These are set before the form is shown, so Load and Save see the caller's IDs.
        axialMeasureID = passAxialMeasureID
        MaterialID = passMaterialID
        ToolNameID = passToolNameID
        MachineDutyID = passMachineDutyID
        OpID = passOpID
    End Sub


    ''' <summary>
    ''' When no translation exists, the designer captions and default message stay in place.
    ''' </summary>
    Private Sub TranslateInterface()
        Dim translator As New InterfaceTranslator(api, "FeedsSpeedsAxialEdit")

        If translator.Exists Then
            Me.Text = translator.TranslateSingleValue("FormTitle")
            Me.lblAxialPercentBuried.Text = translator.TranslateSingleValue("lblAxialPercentBuried.Text")
            Me.lblFeedRatePercent.Text = translator.TranslateSingleValue("lblFeedRatePercent.Text")
            Me.btnCancel.Text = translator.TranslateSingleValue("btnCancel.Text")
            Me.btnSave.Text = translator.TranslateSingleValue("btnSave.Text")
            Me.MessageWarningNoZero = translator.TranslateSingleValue("MessageWarningNoZero")
        End If
    End Sub

    Private Sub frmFeedsSpeedsAxialEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' An ID of 0 means a new entry, so the spinners keep their designer values.
        If axialMeasureID > 0L Then
            Dim ds As DataSet
            ' Only row 0 of table 0 is read, and an empty result would throw here. The text values
            ' are implicitly converted to Decimal for the spinners.
            ds = MaterialFeedSpeedService.GetAxialDOC(axialMeasureID)
            'this should return only one record.. THis value is for editing.
            Me.nudAxialPercentBuried.Value = ds.Tables(0).Rows(0).Item("AxialPercentBuried").ToString
            Me.nudFeedRatePercent.Value = ds.Tables(0).Rows(0).Item("FeedRatePercent").ToString
            Me.nudAxialPercentBuried.Select()
            nudAxialPercentBuried.Select(0, nudAxialPercentBuried.ToString.Length)

        End If
    End Sub

    ''' <summary>
    ''' Selecting the whole text on entry lets typing replace the value instead of appending to it.
    ''' </summary>
    Private Sub nudAxialPercentBuried_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudAxialPercentBuried.Enter
        nudAxialPercentBuried.Select()
        nudAxialPercentBuried.Select(0, nudAxialPercentBuried.Text.Length)
    End Sub

    Private Sub nudFeedRatePercent_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFeedRatePercent.Enter
        nudFeedRatePercent.Select()
        nudFeedRatePercent.Select(0, nudFeedRatePercent.Text.Length)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Zero is not allowed for either value.
        If nudAxialPercentBuried.Value = 0D Or nudFeedRatePercent.Value = 0D Then
            ' The form stays open so the user can correct the value.
            MsgBox(MessageWarningNoZero)
            Exit Sub
        End If

        Dim axialPercentBuried As Decimal = nudAxialPercentBuried.Value
        Dim feedRatePercent As Decimal = nudFeedRatePercent.Value

        'Check for insert or update
        If axialMeasureID = 0L Then
            MaterialFeedSpeedService.AddAxialDOC(MaterialID, ToolNameID, MachineDutyID, OpID, axialPercentBuried, feedRatePercent)
        Else
            ' A negative ID matches neither branch, so nothing is saved and the form still closes.
            If axialMeasureID > 0L Then
                ' If any of the three IDs is 0, all the IDs go to the longer overload. Otherwise
                ' only the record ID and the two values are sent.
                If MaterialID = 0 Or ToolNameID = 0 Or MachineDutyID = 0 Then
                    MaterialFeedSpeedService.UpdateAxialDOC(axialMeasureID, MaterialID, ToolNameID, MachineDutyID, OpID, axialPercentBuried, feedRatePercent)
                Else
                    MaterialFeedSpeedService.UpdateAxialDOC(axialMeasureID, axialPercentBuried, feedRatePercent)
                End If

            End If
        End If
        Me.Close()
    End Sub

End Class
