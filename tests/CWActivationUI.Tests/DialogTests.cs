/*
 * Opens the connection-test, licence-list and user-details dialogs, either directly or through
 * ActivationForm, and checks what they show by reading their private fields and calling their
 * private handlers through Ui. The connection checks run on after Show returns, so each check
 * waits with Ui.WaitFor until the row list exists and the test button is usable again. Modal
 * dialogs and message boxes raised by a click are answered by Ui.Answer, which records them in the
 * order they appear. The user-details test leaves the entered name and email in Settings.Default,
 * and a second form is then built to read them back.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using CWActivationUI.Dialog;
using CWActivationUI.Helper;
using CWActivationUI.Properties;
using CWWebAPI;
using CWWebAPI.FLexNetLib;
using CWWebAPI.Model;
using Xunit;

namespace CWActivationUI.Tests
{
    /// <summary>
    /// The connection test, the licence list and the user-details dialog, opened as the program
    /// opens them, on the refusing licence server stand-in.
    /// </summary>
    public class DialogTests
    {
        private const string Id1 = "AAAA-BBBB-CCCC-DDDD-1";
        private const string Id2 = "AAAA-BBBB-CCCC-DDDD-2";

        /// <summary>
        /// Reads the dialog's private errorModel list by reflection; the re-run test compares
        /// references, so a new list object is what tells one run from the next.
        /// </summary>
        private static List<Troubleshoot> Rows(TestConnectionDialog dialog)
        {
            return Ui.Get<List<Troubleshoot>>(dialog, "errorModel");
        }

        /// <summary>
        /// Both parts must hold: right after a click the new list already exists while its checks
        /// are still going, so the list alone does not show that the run is over.
        /// </summary>
        private static bool ChecksDone(TestConnectionDialog dialog)
        {
            return Rows(dialog) != null && Ui.Get<Button>(dialog, "btnTestConnection").Enabled;
        }

        [Fact]
        public void ConnectionTest_AsStartedAlone_HasNoErrorAndRunsItsChecksAgainOnTheButton()
        {
            // Error code -1 with an empty message starts the dialog with no error to report, so
            // errorLbl must stay hidden once the checks end.
            using (TestConnectionDialog dialog = new TestConnectionDialog(State.TETSCONNECTION_STATE, false, "Pro", 0, 0, new ErrorObject() { ErrorCode = -1, ErrorMessage = "" }))
            {
                dialog.Show();
                Assert.True(Ui.WaitFor(() => ChecksDone(dialog)));
                Assert.False(Ui.Get<Label>(dialog, "errorLbl").Visible);
                List<Troubleshoot> first = Rows(dialog);

                // PerformClick runs the handler at once, so the list is already replaced when
                // NotSame is checked; the wait after it lets the new run finish before its rows
                // are inspected.
                Ui.Get<Button>(dialog, "btnTestConnection").PerformClick();
                Assert.NotSame(first, Rows(dialog));
                Assert.True(Ui.WaitFor(() => ChecksDone(dialog)));
                // A finished run may leave no row WORKING or NOTYETSTARTED.
                Assert.DoesNotContain(Rows(dialog), row => row.State == TROUBLESHOOTSTATES.WORKING || row.State == TROUBLESHOOTSTATES.NOTYETSTARTED);
            }
        }

        [Fact]
        public void ConnectionTest_ShowsTheRefusal_TheLicenceServerRowFailsAndTheOthersFollowTheNetwork_CloseGivesBackTheOwner()
        {
            using (ActivationForm activation = new ActivationForm(State.ACTIVATION_STATE, false, "Pro", 0, 0))
            {
                activation.Show();
                // The id goes straight into the list box so that findmyproduct_Click has something
                // to send; seen holding only the dialog's type name shows that no message box came
                // before it.
                Ui.Get<ListBox>(activation, "ActivationIdListBox").Items.Add(Id1);
                var seen = Ui.Answer(() => Ui.Click(activation, "findmyproduct_Click"), d => CheckRefusalAndClose((TestConnectionDialog)d));
                Assert.Equal(new[] { "TestConnectionDialog" }, seen);
                // Once the dialog is closed, the activation form must be enabled again.
                Assert.True(activation.Enabled);
            }
        }

        private static void CheckRefusalAndClose(TestConnectionDialog dialog)
        {
            Assert.True(Ui.WaitFor(() => ChecksDone(dialog)));
            // The error label is the TEST_CONNECTION_LBL_ERROR text with the code 11002 appended,
            // and the message label holds the text the dialog gives for that code.
            Assert.Equal(dialog.GetPropertyValue("TEST_CONNECTION_LBL_ERROR") + "11002", Ui.Get<Label>(dialog, "errorLbl").Text);
            Assert.Equal(dialog.GetErrorCodeValue("11002"), Ui.Get<Label>(dialog, "errorMsgLbl").Text);

            // The first two rows depend on this machine's network, so the expected states come
            // from the same CheckNetwork call: row 0 succeeds on any connection, row 1 only on
            // CONNETIONSTATE_INTERNET, and row 2 fails in every case.
            CONNETIONSTATE network = NetworkConnection.CheckNetwork();
            TROUBLESHOOTSTATES[] expected =
            {
                network != CONNETIONSTATE.NOT_CONNECTED ? TROUBLESHOOTSTATES.SUCCESS : TROUBLESHOOTSTATES.FAILURE,
                network == CONNETIONSTATE.CONNETIONSTATE_INTERNET ? TROUBLESHOOTSTATES.SUCCESS : TROUBLESHOOTSTATES.FAILURE,
                TROUBLESHOOTSTATES.FAILURE,
            };
            Assert.Equal(expected, Rows(dialog).Select(row => row.State).ToArray());
            DataGridView grid = Ui.Get<DataGridView>(dialog, "troubleshootGrid");
            // Column 1 of the third grid row holds the licence-server label and column 2 holds its
            // diagnosis text.
            Assert.Equal(dialog.GetPropertyValue("LICENSEERVERCONNECTION"), grid.Rows[2].Cells[1].Value);
            Assert.Equal(dialog.GetPropertyValue("DIAGNOSIS_LICENSE_SERVER_MSG"), grid.Rows[2].Cells[2].Value);
            // Closing here lets the modal call in findmyproduct_Click return; Ui.Answer closes the
            // dialog itself only if it is still visible.
            Ui.Get<Button>(dialog, "btnClose").PerformClick();
        }

        [Theory]
        [InlineData(true)]
        [InlineData(false)]
        public void LicenceList_ShowsThatThereIsNone_AndTheSuccessOnlyAfterAManualActivation(bool isStandalone)
        {
            // Runs once standalone and once not. The list is empty either way, and successLbl is
            // visible only when isStandalone is false.
            using (ShowLicensesDialog dialog = new ShowLicensesDialog(State.MANAGELOCALLINCESES_STATE, false, "Pro", 0, 0, isStandalone))
            {
                dialog.Show();
                PictureBox loader = Ui.Get<PictureBox>(dialog, "loadingPicBox");
                // The loading picture is hidden when the listing ends, and only then are the
                // empty-list label and the hidden grid checked.
                Assert.True(Ui.WaitFor(() => !loader.Visible));
                Assert.True(Ui.Get<Label>(dialog, "NoItemLBL").Visible);
                Assert.False(Ui.Get<DataGridView>(dialog, "productGrid").Visible);
                Assert.Equal(!isStandalone, Ui.Get<Label>(dialog, "successLbl").Visible);
            }
        }

        [Fact]
        public void UserDetails_RefusesEmptyAndBadInput_SavesGoodInput_AndTheRefusedActivationEndsInTheConnectionTest()
        {
            using (ActivationForm activation = new ActivationForm(State.ACTIVATION_STATE, false, "Pro", 0, 0))
            {
                activation.Show();
                ListBox ids = Ui.Get<ListBox>(activation, "ActivationIdListBox");
                ids.Items.Add(Id1);
                ids.Items.Add(Id2);
                // The form is given the activation form's own state, mode, product name, position
                // and the list box holding both ids, and its Owner is set explicitly.
                UserDetailForm form = new UserDetailForm(activation.dialogueState, activation.isServer, activation.productName, activation.x, activation.y, activation, ids);
                form.Owner = activation;
                form.Show();
                TextBox name = Ui.Get<TextBox>(form, "txtUsername");
                TextBox email = Ui.Get<TextBox>(form, "txtEmailID");

                // An empty name with a valid email gives only the empty-field box, and a name with
                // an email that has no top-level part gives only the invalid-email box.
                name.Text = "";
                email.Text = "jane.doe@example.com";
                Assert.Equal(new[] { Resources.USERNAME_EMAIL_EMPTY_TITLE + "|" + Resources.USERNAME_EMAIL_EMPTY }, Ui.Answer(() => Ui.Click(form, "btnActivate_Click")));
                name.Text = "Jane Doe";
                email.Text = "jane.doe@example";
                Assert.Equal(new[] { Resources.INVALID_EMAIL_TITLE + "|" + Resources.INVALID_EMAIL }, Ui.Answer(() => Ui.Click(form, "btnActivate_Click")));

                // With valid input the refusal comes back as a modal TestConnectionDialog; its
                // errorMsgLbl text is captured and must equal ErrorCode._11002.
                email.Text = "jane.doe@example.com";
                string error = null;
                Assert.Equal(new[] { "TestConnectionDialog" }, Ui.Answer(() => Ui.Click(form, "btnActivate_Click"), d => error = Ui.Get<Label>(d, "errorMsgLbl").Text));
                Assert.Equal(ErrorCode._11002, error);
                // Both values are kept in Settings.Default even though the activation was refused.
                Assert.Equal("Jane Doe", Settings.Default.Username);
                Assert.Equal("jane.doe@example.com", Settings.Default.EmailID);

                // The next dialog starts from what was saved.
                using (UserDetailForm next = new UserDetailForm(activation.dialogueState, false, "Pro", 0, 0, activation, ids))
                {
                    Assert.Equal("Jane Doe", Ui.Get<TextBox>(next, "txtUsername").Text);
                    Assert.Equal("jane.doe@example.com", Ui.Get<TextBox>(next, "txtEmailID").Text);
                }
                // form was not created in a using block, so it is disposed here, while the
                // activation form still exists.
                form.Dispose();
            }
        }

        /// <summary>
        /// Accepted inputs include a dotted local part, underscores, hyphens, digits and several
        /// domain labels. Refused inputs have no top-level part, a one-letter or six-letter
        /// top-level part, a space, or an empty local part.
        /// </summary>
        [Theory]
        [InlineData("jane.doe@example.com", true)]
        [InlineData("jane_doe-1@mail.example.co.uk", true)]
        [InlineData("jane@example", false)]
        [InlineData("jane@example.c", false)]
        [InlineData("jane@example.travel", false)]
        [InlineData("jane doe@example.com", false)]
        [InlineData("@example.com", false)]
        public void UserDetails_EmailRule(string email, bool accepted)
        {
            Assert.Equal(accepted, Helper.Helper.EmailValidation(email));
        }
    }
}
