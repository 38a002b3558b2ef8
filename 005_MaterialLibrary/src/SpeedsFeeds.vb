' Fills Windows Forms combo boxes with materials, duties, operation classes and tools from the
' data services, running each dataset except the material list through its translator before
' binding so the displayed names are in the current language. Each fill binds a table, sets the ID
' column as value and the name column as display text, then selects the requested ID or else the
' first row.
Imports MaterialLibraryCOM
Imports SharedStructures

Public Class SpeedsFeeds

    ''' <summary>
    ''' populate the material combo
    ''' </summary>
    ''' <param name="cboName"></param>
    ''' <param name="selectedMaterial"></param>
    Public Shared Sub fillMaterialList(cboName As ComboBox, Optional selectedMaterial As Integer = 0)
        Dim ds As DataSet
        ' get a dataset from the COM object
        ds = MaterialService.GetActiveMaterialList("matList")
        cboName.DataSource = ds.Tables("matList")
        cboName.ValueMember = "MaterialID"
        cboName.DisplayMember = "CommonName"
        If selectedMaterial > 0 Then cboName.SelectedValue = selectedMaterial
        ' If no material was requested, or the requested ID is not in the list and nothing is
        ' selected, the first row is chosen when the table has any rows.
        If cboName.SelectedValue Is Nothing And ds.Tables(0).Rows.Count > 0 Then cboName.SelectedIndex = 0
    End Sub

    Public Shared Sub fillDutyClass(cboName As ComboBox, Optional selectedItem As Integer = 0, Optional selectedMaterial As Integer = 0, Optional selectedOp As Integer = 0)
        Dim ds As DataSet
        ' These settings supply the language path and current language that the translator reads.
        Dim api As New APIUtils("", False)

        ds = MaterialService.GetMaterialDutiesList

        ' translate the DataSet
        With New MachineDutiesTranslator(api)
            ' Translation happens before binding, so the combo shows the translated DutyName
            ' values from the start.
            .TranslateDataSet(ds)
        End With

        cboName.DataSource = ds.Tables(0)
        cboName.ValueMember = "MaterialDutyID"
        cboName.DisplayMember = "DutyName"
        If selectedItem > 0 Then cboName.SelectedValue = selectedItem
        If cboName.SelectedValue Is Nothing And ds.Tables(0).Rows.Count > 0 Then cboName.SelectedIndex = 0
    End Sub

    Public Shared Sub fillOpClass(cboName As ComboBox, Optional selectedItem As Integer = 0)
        Dim ds As DataSet
        Dim api As New APIUtils("", False)

        ' Pass an argument to the table name so both ToolSearch and OpClassSearch can use the same dataset
        ds = MaterialFeedSpeedService.GetMaterialSFOps("temp")

        ' translate the DataSet
        With New OperationsTranslator(api)
            .TranslateDataSet(ds)
        End With

        cboName.DataSource = ds.Tables("temp")
        cboName.ValueMember = "OpID"
        cboName.DisplayMember = "OpName"
        If selectedItem > 0 Then cboName.SelectedValue = selectedItem
        If cboName.SelectedValue Is Nothing And ds.Tables(0).Rows.Count > 0 Then cboName.SelectedIndex = 0
    End Sub

    Public Shared Sub fillToolList(cboName As ComboBox, operationID As Integer, Optional selectedItem As Integer = 0, Optional selectedMaterial As Integer = 0, Optional selectedDuty As Integer = 0)
        Dim ds As DataSet
        Dim api As New APIUtils("", False)

        ' Only tools listed for the given operation are returned.
        ds = MaterialFeedSpeedService.GetToolListForOperationID(operationID)

        ' translate the DataSet
        With New MaterialToolNamesTranslator(api)
            .TranslateDataSet(ds)
        End With

        cboName.DataSource = ds.Tables(0)
        cboName.ValueMember = "ToolNameID"
        cboName.DisplayMember = "ToolName"
        If selectedItem > 0 Then cboName.SelectedValue = selectedItem
        If cboName.SelectedValue Is Nothing And ds.Tables(0).Rows.Count > 0 Then cboName.SelectedIndex = 0
    End Sub

End Class
