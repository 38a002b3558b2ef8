' Dialog that creates one material or edits an existing one. The constructor stores the ids it is
' given and translates the labels. Load binds the translated class list and, when editing, fills
' the fields from the stored row. Save rejects a blank common name and builds a
' MaterialLibraryManageObject from the fields. It then adds or updates through MaterialService and
' closes with DialogResult OK.
Imports MaterialLibraryCOM
Imports MaterialLibraryCOM.Models

''' <summary>
''' Adds a material (material ID 0, in the class passed) or edits the material passed: its class,
''' names and description. Save refuses an empty common name.
''' </summary>
Public Class frmLibraryMaterialAdd
    ''' <summary>
    ''' English defaults. TranslateInterface replaces them only when a translation exists.
    ''' </summary>
    Private MessageWarningBlankName As String = "You must enter a Common Name to continue!"
    Private FormTitleAdd As String = "New Material"
    Private FormTitleEdit As String = "Edit Material"

    ''' <summary>
    ''' 0 opens the form for a new material. After an add, Save writes the new id here, so the
    ''' caller can read it once ShowDialog returns OK.
    ''' </summary>
    Public materialID As Integer = 0
    ''' <summary>
    ''' Preselects the class of a new material. When editing, Load replaces it with the stored
    ''' class.
    ''' </summary>
    Public classID As Integer = 0
    Public stockID As Integer = 0

    Private api As New APIUtils("", False) 'This is necessary to call the library functions.

    Public Sub New(ByVal passMaterialID As Integer, ByVal passClassID As Integer, ByVal passStockID As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' These are stored before TranslateInterface runs, because the title choice there reads
        ' materialID.
        materialID = passMaterialID
        classID = passClassID
        stockID = passStockID

        TranslateInterface()
    End Sub

    Private Sub TranslateInterface()
        Dim translator As New InterfaceTranslator(api, "LibraryMaterialAdd")

        If translator.Exists Then
            FormTitleAdd = translator.TranslateSingleValue("FormTitle-Add")
            FormTitleEdit = translator.TranslateSingleValue("FormTitle-Edit")
            LabelClass.Text = translator.TranslateSingleValue("LabelClass.Text")
            LabelCommonName.Text = translator.TranslateSingleValue("LabelCommonName.Text")
            LabelUnifiedNumber.Text = translator.TranslateSingleValue("LabelUnifiedNumber.Text")
            LabelASTMNumber.Text = translator.TranslateSingleValue("LabelASTMNumber.Text")
            LabelSAENumber.Text = translator.TranslateSingleValue("LabelSAENumber.Text")
            LabelMaterialName5.Text = translator.TranslateSingleValue("LabelMaterialName5.Text")
            LabelMaterialName6.Text = translator.TranslateSingleValue("LabelMaterialName6.Text")
            LabelMaterialName7.Text = translator.TranslateSingleValue("LabelMaterialName7.Text")
            LabelMaterialName8.Text = translator.TranslateSingleValue("LabelMaterialName8.Text")
            LabelMaterialName9.Text = translator.TranslateSingleValue("LabelMaterialName9.Text")
            LabelMaterialName10.Text = translator.TranslateSingleValue("LabelMaterialName10.Text")
            LabelDesc.Text = translator.TranslateSingleValue("LabelDesc.Text")
            btnSave.Text = translator.TranslateSingleValue("btnSave.Text")
            btnCancel.Text = translator.TranslateSingleValue("btnCancel.Text")
            MessageWarningBlankName = translator.TranslateSingleValue("MessageWarningBlankName")
        End If
        ' This sits outside the If, so the title is picked even when no translation exists. For
        ' example, materialID 0 gives "New Material".
        Me.Text = If(materialID = 0, FormTitleAdd, FormTitleEdit)
    End Sub

    Private Sub frmLibraryMaterialAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As DataSet = MaterialService.GetMaterialClassList()

        ' translate the DataSet
        With New MaterialClassesTranslator(api)
            ' Class names are translated before binding, so the combo shows translated names while
            ' ValueMember still yields the ids.
            .TranslateDataSet(ds)
        End With

        cboClass.DataSource = ds.Tables(0)
        cboClass.ValueMember = "MaterialClassID"
        cboClass.DisplayMember = "ClassName"

        If materialID > 0 Then
            Dim material As MaterialLibraryManageObject = New MaterialService().GetMaterial(materialID)
            classID = material.MaterialClassID
            txtCommonName.Text = material.CommonName
            txtUnifiedNumber.Text = material.UnifiedNumber
            txtASTMNumber.Text = material.ASTM
            txtSAEName.Text = material.SAE
            txtMaterialName5.Text = material.MaterialName5
            txtMaterialName6.Text = material.MaterialName6
            txtMaterialName7.Text = material.MaterialName7
            txtMaterialName8.Text = material.MaterialName8
            txtMaterialName9.Text = material.MaterialName9
            txtMaterialName10.Text = material.MaterialName10
            txtDescription.Text = material.Description
        End If
        ' With classID 0 the combo keeps the selection it got from binding.
        If classID > 0 Then cboClass.SelectedValue = classID
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Text made only of spaces is rejected too, and focus goes back to the name field.
        If String.IsNullOrWhiteSpace(txtCommonName.Text) Then
            MsgBox(MessageWarningBlankName, MsgBoxStyle.Critical)
            txtCommonName.Focus()
            Exit Sub
        End If

        ' Active keeps its default. Neither AddMaterial nor UpdateMaterial reads it.
        Dim material As New MaterialLibraryManageObject()
        material.MaterialID = materialID
        ' When the class list is empty, SelectedValue is Nothing and CInt turns it into 0.
        material.MaterialClassID = CInt(cboClass.SelectedValue)
        material.CommonName = txtCommonName.Text
        material.UnifiedNumber = txtUnifiedNumber.Text
        material.ASTM = txtASTMNumber.Text
        material.SAE = txtSAEName.Text
        material.MaterialName5 = txtMaterialName5.Text
        material.MaterialName6 = txtMaterialName6.Text
        material.MaterialName7 = txtMaterialName7.Text
        material.MaterialName8 = txtMaterialName8.Text
        material.MaterialName9 = txtMaterialName9.Text
        material.MaterialName10 = txtMaterialName10.Text
        material.Description = txtDescription.Text

        ' Material ID 0 adds a new material; any other ID updates that material.
        If materialID = 0 Then
            ' The new id is kept in materialID, so a second Save on this same form would update
            ' that row instead of adding another.
            materialID = MaterialService.AddMaterial(material)
        Else
            ' The row is chosen by material.MaterialID, which was set from materialID above.
            MaterialService.UpdateMaterial(material)
        End If

        ' OK is set only on this path. Cancel closes through Close, which ends ShowDialog with
        ' Cancel.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
