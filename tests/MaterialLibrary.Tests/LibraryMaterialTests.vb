' Checks the material library window against the test database. It covers the tree of classes and
' materials, the name fields shown for a material, the OEM and role switches, and adding, editing
' and deleting materials through the toolbar and the context menu. Each test builds a new
' TestDatabase and form, shows the form, picks a tree node with Node, and queues the expected
' forms and message replies before the click that raises them. Database checks use db.MaterialID,
' which gives 0 for a name that is not stored, and COUNT queries.
Imports Material_Library
Imports MaterialLibraryCOM

''' <summary>The library window: its tree, adding, editing and deleting materials, and its rules.</summary>
Public Class LibraryMaterialTests

    <Fact>
    Public Sub StartShowsClassesMaterialsAndTheSelectedMaterialsNames()
        UI.Run(Sub()
                   Using db As New TestDatabase(), form As New frmLibraryMaterial()
                       form.Show()
                       ' The root node holds the material classes as its children, in this order.
                       Assert.Equal({"Aluminum", "Carbon and Alloy Steel", "Stainless Steel"}, form.tvMaterial.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))

                       ' Node takes a class name and, optionally, a material name, and returns the
                       ' matching tree node. It returns Nothing when there is no such node, which
                       ' the Null checks later rely on.
                       form.tvMaterial.SelectedNode = Node(form.tvMaterial, "Carbon and Alloy Steel", "4140 Steel")
                       Assert.Equal("4140 Steel", form.txtCommonName.Text)
                       Assert.Equal("G41400", form.txtUnifiedNumber.Text)
                       ' For this material, the fifth name box is expected to be filled and
                       ' visible, while the sixth box and its label stay hidden.
                       Assert.Equal("Chromoly", form.txtMaterialName5.Text)
                       Assert.True(form.txtMaterialName5.Visible)
                       Assert.False(form.txtMaterialName6.Visible)
                       Assert.False(form.LabelMaterialName6.Visible)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub OemOneHidesFeedsAndSpeedsAndImportAndRoleOneCannotDelete()
        UI.Run(Sub()
                   Using db As New TestDatabase()
                       ' oemID and RoleID are shared settings that the form reads, so they are set
                       ' before the form is created. The Finally block puts both back to 0 so that
                       ' later tests start with the usual settings.
                       SharedStructures.sysOption.oemID = 1
                       SharedStructures.userSettings.RoleID = 1
                       Try
                           Using form As New frmLibraryMaterial(), dialogs As New Dialogs(DialogStep.Answer(DialogResult.OK))
                               form.Show()
                               Assert.False(form.tsbFeedsandSpeeds.Visible)
                               Assert.False(form.tsbImport.Visible)
                               Assert.True(form.tsbArchive.Visible)
                               ' Role 1 disables the toolbar delete button. The context menu item
                               ' still takes a click, and it answers with a message instead of
                               ' deleting.
                               Assert.False(form.tsbDelete.Enabled)

                               form.tvMaterial.SelectedNode = Node(form.tvMaterial, "Aluminum", "6061-T6 Aluminum")
                               form.tsmDelete.PerformClick()
                               dialogs.WaitDone()
                               Assert.Equal({"You cannot delete Materials while in Administrative Mode."}, dialogs.Messages)
                               ' A nonzero ID shows that the material was kept.
                               Assert.NotEqual(0L, db.MaterialID("6061-T6 Aluminum"))
                           End Using
                       Finally
                           SharedStructures.sysOption.oemID = 0
                           SharedStructures.userSettings.RoleID = 0
                       End Try
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub NewAndEditAMaterialAndTheTreeShowsIt()
        UI.Run(Sub()
                   Using db As New TestDatabase(), form As New frmLibraryMaterial()
                       form.Show()
                       ' Selecting the Aluminum class node makes the add form open with that class
                       ' already chosen.
                       form.tvMaterial.SelectedNode = Node(form.tvMaterial, "Aluminum")
                       Using dialogs As New Dialogs(DialogStep.OnForm(Of frmLibraryMaterialAdd)(
                           Sub(add)
                               Assert.Equal("Aluminum", add.cboClass.Text)
                               add.txtCommonName.Text = "2024-T3 Aluminum"
                               add.txtUnifiedNumber.Text = "A92024"
                               add.txtMaterialName7.Text = "Duralumin"
                               add.btnSave.PerformClick()
                           End Sub))
                           form.tsbNew.PerformClick()
                           dialogs.WaitDone()
                       End Using
                       ' The new node's Tag holds the material ID, which GetMaterial uses to
                       ' confirm that the seventh name was stored.
                       Dim added As TreeNode = Node(form.tvMaterial, "Aluminum", "2024-T3 Aluminum")
                       Assert.NotNull(added)
                       Assert.Equal("Duralumin", New MaterialService().GetMaterial(CLng(added.Tag)).MaterialName7)

                       form.tvMaterial.SelectedNode = added
                       Using dialogs As New Dialogs(DialogStep.OnForm(Of frmLibraryMaterialAdd)(
                           Sub(edit)
                               Assert.Equal("A92024", edit.txtUnifiedNumber.Text)
                               edit.txtCommonName.Text = "2024-T351 Aluminum"
                               ' Changing the class in the edit form moves the node, so it
                               ' disappears from Aluminum and appears under Stainless Steel with
                               ' its new name.
                               edit.cboClass.SelectedIndex = edit.cboClass.FindStringExact("Stainless Steel")
                               edit.btnSave.PerformClick()
                           End Sub))
                           form.tsmEdit.PerformClick()
                           dialogs.WaitDone()
                       End Using
                       Assert.Null(Node(form.tvMaterial, "Aluminum", "2024-T3 Aluminum"))
                       Assert.NotNull(Node(form.tvMaterial, "Stainless Steel", "2024-T351 Aluminum"))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyCommonNameIsRefused()
        UI.Run(Sub()
                   Using db As New TestDatabase(), form As New frmLibraryMaterial()
                       form.Show()
                       ' count keeps the row total exactly as Scalar returns it, and the same
                       ' query is compared with it at the end.
                       Dim count = db.Scalar("SELECT COUNT(*) FROM Material")
                       form.tvMaterial.SelectedNode = Node(form.tvMaterial, "Aluminum")
                       Using dialogs As New Dialogs(DialogStep.OnForm(Of frmLibraryMaterialAdd)(
                           Sub(add)
                               ' A name of only spaces counts as empty. The save is refused with a
                               ' message that the OK step answers, and the form stays open, so the
                               ' step has to cancel it itself.
                               add.txtCommonName.Text = "  "
                               add.txtASTMNumber.Text = "B209"
                               add.btnSave.PerformClick()
                               Assert.True(add.Visible)
                               add.btnCancel.PerformClick()
                           End Sub), DialogStep.Answer(DialogResult.OK))
                           form.tsbNew.PerformClick()
                           dialogs.WaitDone()
                           Assert.Equal({"You must enter a Common Name to continue!"}, dialogs.Messages)
                       End Using
                       Assert.Equal(count, db.Scalar("SELECT COUNT(*) FROM Material"))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub NewAndDeleteAfterTheTreeIsFilledAgainStartFromTheRoot()
        UI.Run(Sub()
                   Using db As New TestDatabase(), form As New frmLibraryMaterial()
                       form.Show()
                       ' Both add forms are cancelled. The Delete click that follows expects no
                       ' material to be selected, so after each refill of the tree the selection
                       ' starts from the root and not from a material.
                       Using dialogs As New Dialogs(DialogStep.OnForm(Of frmLibraryMaterialAdd)(Sub(add) add.btnCancel.PerformClick()),
                                                    DialogStep.OnForm(Of frmLibraryMaterialAdd)(Sub(add) add.btnCancel.PerformClick()),
                                                    DialogStep.Answer(DialogResult.OK))
                           form.tsbNew.PerformClick()
                           form.tsbNew.PerformClick()
                           form.tsbDelete.PerformClick()
                           dialogs.WaitDone()
                           Assert.Equal({"Please select a material first."}, dialogs.Messages)
                       End Using
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteFromToolbarAndContextMenuAfterConfirmation()
        UI.Run(Sub()
                   Using db As New TestDatabase(), form As New frmLibraryMaterial()
                       form.Show()
                       ' There is one reply for each click: OK for the class node message, then
                       ' Yes for each of the two delete questions.
                       Using dialogs As New Dialogs(DialogStep.Answer(DialogResult.OK), DialogStep.Answer(DialogResult.Yes), DialogStep.Answer(DialogResult.Yes))
                           form.tvMaterial.SelectedNode = Node(form.tvMaterial, "Aluminum")
                           ' A class node is not a material, so Delete only asks for one to be
                           ' selected.
                           form.tsbDelete.PerformClick()

                           form.tvMaterial.SelectedNode = Node(form.tvMaterial, "Carbon and Alloy Steel", "1018 Steel")
                           form.tsbDelete.PerformClick()

                           form.tvMaterial.SelectedNode = Node(form.tvMaterial, "Stainless Steel", "304 Stainless")
                           form.tsmDelete.PerformClick()
                           dialogs.WaitDone()
                           Assert.Equal({"Please select a material first.", "Are you sure you want to delete this item?", "Are you sure you want to delete this item?"}, dialogs.Messages)
                       End Using
                       Assert.Equal(0L, db.MaterialID("1018 Steel"))
                       Assert.Equal(0L, db.MaterialID("304 Stainless"))
                       ' The check on material ID 1 expects a deleted material's speed and feed
                       ' rows to be removed with it.
                       Assert.Equal(0L, CLng(db.Scalar("SELECT COUNT(*) FROM MaterialSpeedFeed WHERE MaterialID = 1")))
                       ' The deleted nodes are gone from the tree without the form being reopened.
                       Assert.Null(Node(form.tvMaterial, "Carbon and Alloy Steel", "1018 Steel"))
                       Assert.Null(Node(form.tvMaterial, "Stainless Steel", "304 Stainless"))
                   End Using
               End Sub)
    End Sub

End Class
