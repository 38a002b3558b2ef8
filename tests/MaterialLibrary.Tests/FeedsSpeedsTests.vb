' Drives the feeds and speeds screen from the material library window and checks both its grid and
' the database rows behind it. Each test opens the screen with the library's feeds and speeds
' button. Before that click, it gives a Dialogs object an ordered list of steps, one for each form
' or message box that the clicks inside earlier steps raise, so the list must follow the order in
' which the screen opens them. The first test follows the successful path through saving, axial
' rows, a global change, a new duty, and a tool that is added and then deleted. The second test
' installs SQLite triggers that abort the database work, so each action fails and its form has to
' be dismissed again.
Imports Material_Library
Imports MaterialLibraryCOM

''' <summary>The feeds and speeds screen and the dialogs it opens.</summary>
Public Class FeedsSpeedsTests

    Private Shared Function Value(db As TestDatabase, column As String, materialID As Long, toolNameID As Long, dutyID As Long, opID As Long) As Double
        Return CDbl(db.Scalar("SELECT " & column & " FROM MaterialSpeedFeed WHERE MaterialID = @p0 AND ToolNameID = @p1 AND MaterialDutyID = @p2 AND OpID = @p3",
                              materialID, toolNameID, dutyID, opID))
    End Function

    <Fact>
    Public Sub ChooseChangeAndSaveValuesWithAxialRowsGlobalChangeNewDutyAndTools()
        UI.Run(Sub()
                   Using db As New TestDatabase(), library As New frmLibraryMaterial()
                       library.Show()
                       ' Selecting 4140 Steel here is what makes the feeds screen open on material
                       ' 2, which the first check inside the screen's step expects.
                       library.tvMaterial.SelectedNode = Node(library.tvMaterial, "Carbon and Alloy Steel", "4140 Steel")
                       ' The steps after this one follow the order of the clicks inside it.
                       ' btnSave's message takes the first OK. btnAxial takes the axial form, its
                       ' two edit forms and the Yes for the delete question. btnGlobalChange takes
                       ' the change form, btnNewDuty takes the duty form with a Yes and an OK, and
                       ' the two tool buttons take the last steps.
                       Using dialogs As New Dialogs(DialogStep.OnForm(Of frmFeedsSpeeds)(
                           Sub(fs)
                               Assert.Equal(2, fs.cboMaterial.SelectedValue)
                               ' Duty 3, operation 9 and tool 8 are the keys that Value and the
                               ' final row counts use.
                               fs.cboDuty.SelectedValue = 3
                               fs.cboOperation.SelectedValue = 9
                               fs.cboTool.SelectedValue = 8
                               ' For this combination only these four value columns are expected
                               ' to be visible, in this order.
                               Assert.Equal({"Speed (SFM)", "Feed (IPT)", "Radial Width (%)", "Axial Depth (xD)"},
                                            fs.dgSpeedsFeeds.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.HeaderText))
                               Assert.Equal(255.0, CDbl(fs.dgSpeedsFeeds.Rows(0).Cells("Value1").Value))

                               ' The grid edit reaches the database only through btnSave. The
                               ' Value read after the click checks that the row for material 2,
                               ' tool 8, duty 3 and operation 9 now holds 260.
                               fs.dgSpeedsFeeds.Rows(0).Cells("Value1").Value = 260.0
                               fs.btnSave.PerformClick()
                               Assert.Equal(260.0, Value(db, "Value1", 2, 8, 3, 9))

                               fs.btnAxial.PerformClick()
                               fs.btnGlobalChange.PerformClick()
                               ' The global change raises speed and feed by 10 percent each, so
                               ' 260 becomes 286 and a feed of 0.0026 becomes 0.00286. The values
                               ' are compared to six decimal places so that floating point
                               ' rounding cannot fail the check.
                               Assert.Equal(286.0, CDbl(fs.dgSpeedsFeeds.Rows(0).Cells("Value1").Value), 6)
                               Assert.Equal(0.00286, CDbl(fs.dgSpeedsFeeds.Rows(0).Cells("Value2").Value), 6)

                               ' The final count check after the Using block shows that the new
                               ' duty, ID 4, received as many speed and feed rows as duty 3.
                               fs.btnNewDuty.PerformClick()
                               ' The new duty is expected as the fourth row of the duty list,
                               ' after the three that already exist.
                               Assert.Equal("Extra Heavy Duty", CType(fs.cboDuty.DataSource, DataTable).Rows(3)("DutyName"))

                               ' After adding the tool, switching to it still shows 286, so the
                               ' new tool is expected to start with the values of the tool that
                               ' was current.
                               fs.btnAddTool.PerformClick()
                               fs.cboTool.SelectedIndex = fs.cboTool.FindStringExact("Cobalt End Mill")
                               Assert.Equal(286.0, CDbl(fs.dgSpeedsFeeds.Rows(0).Cells("Value1").Value), 6)
                               ' The delete form opens with the tool's name already filled in. Its
                               ' step ticks both global boxes before confirming and then answers
                               ' the Yes question and the OK message, after which the name is gone
                               ' from the list.
                               fs.btnDeleteTool.PerformClick()
                               Assert.Equal(-1, fs.cboTool.FindStringExact("Cobalt End Mill"))
                               fs.btnClose.PerformClick()
                           End Sub),
                           DialogStep.Answer(DialogResult.OK),
                           DialogStep.OnForm(Of frmFeedsSpeedsAxial)(
                           Sub(axial)
                               ' Three axial rows exist for this material, tool and duty. btnNew
                               ' adds a fourth through the first edit form, btnEdit changes it
                               ' through the second, and btnDelete removes it after the Yes
                               ' answer, which leaves three rows in the database.
                               Assert.Equal(3, axial.dgAxial.Rows.Count)
                               axial.btnNew.PerformClick()
                               Assert.Equal(4, axial.dgAxial.Rows.Count)
                               ' Setting CurrentCell on row 3 makes the new row the one that
                               ' btnEdit and btnDelete act on.
                               axial.dgAxial.CurrentCell = axial.dgAxial.Rows(3).Cells(1)
                               axial.btnEdit.PerformClick()
                               ' The value 30 comes from the second edit form, which must first
                               ' show the 200 percent saved by the first edit form.
                               Assert.Equal("30", axial.dgAxial.Rows(3).Cells("FeedRatePercent").Value.ToString())
                               axial.btnDelete.PerformClick()
                               Assert.Equal(3, axial.dgAxial.Rows.Count)
                               axial.Close()
                           End Sub),
                           DialogStep.OnForm(Of frmFeedsSpeedsAxialEdit)(
                           Sub(edit)
                               edit.nudAxialPercentBuried.Value = 200
                               edit.nudFeedRatePercent.Value = 25
                               edit.btnSave.PerformClick()
                           End Sub),
                           DialogStep.OnForm(Of frmFeedsSpeedsAxialEdit)(
                           Sub(edit)
                               Assert.Equal(200D, edit.nudAxialPercentBuried.Value)
                               edit.nudFeedRatePercent.Value = 30
                               edit.btnSave.PerformClick()
                           End Sub),
                           DialogStep.Answer(DialogResult.Yes),
                           DialogStep.OnForm(Of frmFeedsSpeedsGlobalChange)(
                           Sub(globalChange)
                               ' Ten percent for both speed and feed gives the 286 and 0.00286
                               ' that are checked after the click.
                               globalChange.nudChangeSpeed.Value = 10
                               globalChange.nudChangeFeed.Value = 10
                               globalChange.btnUpdate.PerformClick()
                           End Sub),
                           DialogStep.OnForm(Of frmFeedsSpeedsMachineDuty)(
                           Sub(duty)
                               duty.txtClassName.Text = "Extra Heavy Duty"
                               duty.btnCreate.PerformClick()
                           End Sub),
                           DialogStep.Answer(DialogResult.Yes),
                           DialogStep.Answer(DialogResult.OK),
                           DialogStep.OnForm(Of frmFeedsSpeedsTool)(
                           Sub(tool)
                               tool.txtToolName.Text = "Cobalt End Mill"
                               tool.btnAction.PerformClick()
                           End Sub),
                           DialogStep.Answer(DialogResult.OK),
                           DialogStep.OnForm(Of frmFeedsSpeedsTool)(
                           Sub(tool)
                               Assert.Equal("Cobalt End Mill", tool.txtToolName.Text)
                               tool.chkGlobalMaterial.Checked = True
                               tool.chkGlobalDuty.Checked = True
                               tool.btnAction.PerformClick()
                           End Sub),
                           DialogStep.Answer(DialogResult.Yes),
                           DialogStep.Answer(DialogResult.OK))
                           library.tsbFeedsandSpeeds.PerformClick()
                           dialogs.WaitDone()
                       End Using
                       ' Equal row counts for duty 3 and the new duty 4 show that the new duty was
                       ' filled from duty 3's rows.
                       Assert.Equal(CLng(db.Scalar("SELECT COUNT(*) FROM MaterialSpeedFeed WHERE MaterialDutyID = 3")),
                                    CLng(db.Scalar("SELECT COUNT(*) FROM MaterialSpeedFeed WHERE MaterialDutyID = 4")))
                       ' The tool is removed from the tool name table, not only from the combo
                       ' box.
                       Assert.Equal(0L, CLng(db.Scalar("SELECT COUNT(*) FROM MaterialToolName WHERE ToolName = 'Cobalt End Mill'")))
                       Assert.Equal(3L, CLng(db.Scalar("SELECT COUNT(*) FROM MaterialAxialDOC WHERE MaterialID = 2 AND ToolNameID = 8 AND MaterialDutyID = 3")))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub ANewDutyOrToolTheDatabaseRefusesIsReportedAndItsDialogStaysOpen()
        UI.Run(Sub()
                   Using db As New TestDatabase(), library As New frmLibraryMaterial()
                       library.Show()
                       ' Each trigger aborts its statement with RAISE(ABORT). Adding a duty,
                       ' adding a tool and deleting speed and feed rows therefore all fail inside
                       ' the database, while the screen itself runs as usual.
                       db.Scalar("CREATE TRIGGER refuseDuty BEFORE INSERT ON MaterialDuty BEGIN SELECT RAISE(ABORT, 'refused'); END")
                       db.Scalar("CREATE TRIGGER refuseTool BEFORE INSERT ON MaterialToolName BEGIN SELECT RAISE(ABORT, 'refused'); END")
                       db.Scalar("CREATE TRIGGER refuseDelete BEFORE DELETE ON MaterialSpeedFeed BEGIN SELECT RAISE(ABORT, 'refused'); END")
                       ' A refused action leaves its form open, so each again:=True step handles
                       ' that same form a second time and cancels it.
                       Using dialogs As New Dialogs(DialogStep.OnForm(Of frmFeedsSpeeds)(
                           Sub(fs)
                               fs.btnNewDuty.PerformClick()
                               fs.btnAddTool.PerformClick()
                               ' The delete form's step only clicks btnAction and relies on the
                               ' name being filled in, as the first test shows. The refused delete
                               ' then gets the Yes question and an OK message.
                               fs.btnDeleteTool.PerformClick()
                               fs.btnClose.PerformClick()
                           End Sub),
                           DialogStep.OnForm(Of frmFeedsSpeedsMachineDuty)(
                           Sub(duty)
                               duty.txtClassName.Text = "Extra Heavy Duty"
                               duty.btnCreate.PerformClick()
                           End Sub),
                           DialogStep.Answer(DialogResult.Yes),
                           DialogStep.Answer(DialogResult.OK),
                           DialogStep.OnForm(Of frmFeedsSpeedsMachineDuty)(Sub(duty) duty.btnCancel.PerformClick(), again:=True),
                           DialogStep.OnForm(Of frmFeedsSpeedsTool)(
                           Sub(tool)
                               tool.txtToolName.Text = "Cobalt End Mill"
                               tool.btnAction.PerformClick()
                           End Sub),
                           DialogStep.Answer(DialogResult.OK),
                           DialogStep.OnForm(Of frmFeedsSpeedsTool)(Sub(tool) tool.btnCancel.PerformClick(), again:=True),
                           DialogStep.OnForm(Of frmFeedsSpeedsTool)(Sub(tool) tool.btnAction.PerformClick()),
                           DialogStep.Answer(DialogResult.Yes),
                           DialogStep.Answer(DialogResult.OK),
                           DialogStep.OnForm(Of frmFeedsSpeedsTool)(Sub(tool) tool.btnCancel.PerformClick(), again:=True))
                           library.tsbFeedsandSpeeds.PerformClick()
                           dialogs.WaitDone()
                           ' Messages keeps the texts in the order they were shown. Index 0 is the
                           ' Yes question before the duty insert and index 1 is the duty error.
                           ' The five messages are that question, that error, the add tool
                           ' message, the delete question and the message after it.
                           Assert.Equal("Ran into an issue while adding this class.", dialogs.Messages(1))
                           Assert.Equal(5, dialogs.Messages.Count)
                           Assert.DoesNotContain(dialogs.Messages, Function(m) m.Contains("successfully"))
                       End Using
                       ' Because the trigger refuses the insert, no Cobalt End Mill row is stored.
                       Assert.Equal(0L, CLng(db.Scalar("SELECT COUNT(*) FROM MaterialToolName WHERE ToolName = 'Cobalt End Mill'")))
                   End Using
               End Sub)
    End Sub

End Class
