/*
 * Drives the ManualActivation dialog, which writes an activation request file from a user name, an
 * email and a set of ids, and reads a chosen response file. Start builds and shows the dialog
 * directly with a HashSet of ids. One check reaches the dialog through ActivationForm in offline
 * mode and answers it inside Ui.Answer. Another runs the program's entry point with arguments
 * while a timer reads the dialog's state and closes it, so that the entry-point call can return.
 */
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;
using CWActivationUI.Properties;
using CWWebAPI.Model;
using Xunit;

namespace CWActivationUI.Tests
{
    public class ManualActivationTests
    {
        /// <summary>
        /// Ids go in as a HashSet, which merges duplicates and keeps no order, so the request check
        /// sorts the ids it reads back.
        /// </summary>
        static ManualActivation Start(State state, params string[] ids)
        {
            var form = new ManualActivation(state, false, "TestProduct", 100, 50, new HashSet<string>(ids));
            form.Show();
            return form;
        }

        [Fact]
        public void ARequestIsWrittenFromNameEmailAndIdsAndAnEmptyNameIsRefused()
        {
            using (var form = Start(State.ACTIVATION_STATE, "ID-0000-1111-2222-A", "ID-0000-1111-2222-B"))
            {
                Ui.Get<TextBox>(form, "txtEmailID").Text = "user@example.com";
                Ui.Get<TextBox>(form, "txtUsername").Text = "";
                // With the name empty, btnSave_Click shows only the enter-user-name error box.
                var refused = Ui.Answer(() => Ui.Click(form, "btnSave_Click"));
                Assert.Equal(new[] { Resources.ERROR_DIALOG_CAPTION + "|" + Resources.ERRMSG_ENTER_USER_NAME }, refused);

                Ui.Get<TextBox>(form, "txtUsername").Text = "Test User";
                var saved = Ui.Answer(() => Ui.Click(form, "btnSave_Click"));
                // The success box text is REQUEST_CREATED_SUCESSFULLY followed directly by the
                // file path. Taking the text after the '|' and skipping that prefix therefore
                // leaves the path.
                string path = saved.Single().Split('|')[1].Substring(Resources.REQUEST_CREATED_SUCESSFULLY.Length);
                XElement request = XElement.Load(path);
                // The file is deleted straight after loading, before any assertion can fail and
                // leave it behind.
                File.Delete(path);
                Assert.Equal("ActivationRequest", request.Name.LocalName);
                Assert.Equal("Test User", (string)request.Element("UserName"));
                Assert.Equal("user@example.com", (string)request.Element("Email"));
                // Each id becomes its own ActivationId element under the ActivationRequest root,
                // next to UserName and Email.
                Assert.Equal(new[] { "ID-0000-1111-2222-A", "ID-0000-1111-2222-B" }, request.Elements("ActivationId").Select(e => e.Value).OrderBy(v => v));
            }
        }

        [Fact]
        public void AChosenResponseFileIsRefused_ThenTheDialogClosesAndTheActivationFormComesBack()
        {
            // A temporary file holding only an empty Response element is given as the response,
            // and the dialog must reject it as corrupt or invalid.
            string response = Path.GetTempFileName();
            File.WriteAllText(response, "<Response />");
            using (var activation = new ActivationForm(State.ACTIVATION_STATE, false, "TestProduct", 100, 50))
            {
                activation.Show();
                // One id is added through add_Click, offline mode is chosen and the agreement is
                // ticked, so btnActivate_Click opens ManualActivation.
                Ui.Get<TextBox>(activation, "txtEntitlementNo").Text = "ID-0000-1111-2222-A";
                Ui.Click(activation, "add_Click");
                Ui.Get<RadioButton>(activation, "radioOffline").Checked = true;
                Ui.Click(activation, "radioOffline_Click");
                Ui.Get<CheckBox>(activation, "chkboxAgree").Checked = true;
                bool closed = false;
                var seen = Ui.Answer(() => Ui.Click(activation, "btnActivate_Click"), d =>
                {
                    // As btnOpen_Click leaves it once a file is chosen.
                    Ui.Set(d, "resposeFilePath", response);
                    // The apply button is enabled by hand and clicked. The error box it raises is
                    // answered by the same Ui.Answer timer, and afterwards the dialog must be
                    // hidden.
                    Button apply = Ui.Get<Button>(d, "btnActivate");
                    apply.Enabled = true;
                    apply.PerformClick();
                    closed = !d.Visible;
                });
                Assert.Equal(new[] { "ManualActivation", Resources.ERROR_DIALOG_CAPTION + "|" + Resources.IDS_CW_LIC_RESPONSE_CORRUPT_INVALID }, seen);
                Assert.True(closed);
                // After the rejected response, the activation form is visible and enabled again.
                Assert.True(activation.Visible && activation.Enabled);
            }
            // The temporary response file is removed only after the activation form is disposed.
            File.Delete(response);
        }

        [Fact]
        public void TheStatesTheProgramPassesAreTheOnesTheDialogSwitchesOn()
        {
            // Each state gets its own window title and its own action-button text.
            var expected = new[]
            {
                (State.ACTIVATION_STATE, Resources.TITLE_ACTIVATIONFORM, Resources.BTN_LBL_ACTIAVTE),
                (State.DEACTIVATION_STATE, Resources.TITLE_DEACTIVATIONFORM, Resources.BTN_LBL_DEACTIVATE),
                (State.REACTIVATION_STATE, Resources.TITLE_REACTIVATIONFORM, Resources.BTN_LBL_REACTIAVTE),
            };
            foreach (var (state, title, button) in expected)
            {
                using (var form = Start(state, "ID-0000-1111-2222-A"))
                {
                    Assert.Equal(title, form.Text);
                    Assert.Equal(button, Ui.Get<Button>(form, "btnActivate").Text);
                }
            }
        }

        [Fact]
        public void TheManualStartOpensTheDialogWithNoIdsToRequest()
        {
            // Stays null unless the timer finds a visible ManualActivation, and Assert.False fails
            // on null, so a dialog that never appears also fails the check.
            bool? canSave = null;
            var timer = new Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                var form = Application.OpenForms.OfType<ManualActivation>().FirstOrDefault(f => f.Visible);
                if (form == null)
                    return;
                canSave = Ui.Get<Button>(form, "btnSave").Enabled;
                form.Close();
            };
            timer.Start();
            // The timer finds the form this call shows, records whether btnSave is enabled and
            // closes it, which lets the call return.
            typeof(ParentForm).Assembly.EntryPoint.Invoke(null, new object[] { new[] { "2", "1", "false", "TestProduct", "100", "50" } });
            timer.Dispose();
            Assert.False(canSave);

            // Opened with no id set at all, as its optional argument allows.
            using (var form = new ManualActivation(State.ACTIVATION_STATE, false, "TestProduct", 100, 50))
            {
                form.Show();
                Assert.Equal(Resources.TITLE_ACTIVATIONFORM, form.Text);
                Assert.False(Ui.Get<Button>(form, "btnSave").Enabled);
            }
        }
    }
}
