/*
 * Opens DeactivationForm and ReactivateForm and waits until their product listing ends with the
 * empty-list label shown. It then checks that the action button is enabled only when the agreement
 * is ticked and offline mode is chosen. It also checks that the online action leaves a
 * TestConnectionDialog open. That dialog is still open after Ui.Answer returns, which shows it was
 * not modal, so CloseConnectionTests closes it.
 */
using System.Linq;
using System.Windows.Forms;
using CWActivationUI.Properties;
using CWWebAPI.Model;
using Xunit;

namespace CWActivationUI.Tests
{
    /// <summary>
    /// Deactivation and reactivation: the list of this machine's licences (none on the stand-in),
    /// the buttons following agreement and mode, and the online call refused.
    /// </summary>
    public class ProductListTests
    {
        /// <summary>
        /// ToList copies the forms first, because closing each one changes Application.OpenForms
        /// while it is being read.
        /// </summary>
        static void CloseConnectionTests()
        {
            Application.OpenForms.OfType<TestConnectionDialog>().ToList().ForEach(f => f.Close());
        }

        [Fact]
        public void DeactivationListsNoItemAndItsOnlineCallEndsInTheConnectionTest()
        {
            using (var form = new DeactivationForm(State.DEACTIVATION_STATE, false, "TestProduct", 100, 50))
            {
                form.Show();
                Assert.True(Ui.WaitFor(() => Ui.Get<Label>(form, "NoItemLBL").Visible));
                Assert.False(Ui.Get<DataGridView>(form, "productGrid1").Visible);
                Button deactivate = Ui.Get<Button>(form, "btnDeactivate");
                // Ticking the agreement alone leaves the button disabled; choosing offline mode as
                // well enables it.
                Ui.Get<CheckBox>(form, "chkboxAgree").Checked = true;
                Assert.False(deactivate.Enabled);
                Ui.Get<RadioButton>(form, "radioOffline").Checked = true;
                Assert.True(deactivate.Enabled);

                Ui.Get<RadioButton>(form, "radioOnline").Checked = true;
                // In online mode ProcessDeactivate asks for confirmation once, Ui.Answer accepts
                // with the first button, and exactly one TestConnectionDialog is left open.
                var seen = Ui.Answer(() => Ui.Call(form, "ProcessDeactivate"));
                Assert.Equal(new[] { Resources.LBL_CAPTION_SURE + "|" + Resources.IDS_CW_LIC_MGR_MSG_TS_DEACTIVATE_CONFIRM }, seen);
                Assert.Single(Application.OpenForms.OfType<TestConnectionDialog>());
                CloseConnectionTests();
            }
        }

        [Fact]
        public void ReactivationListsNoItemAndItsOnlineCallEndsInTheConnectionTest()
        {
            using (var form = new ReactivateForm(State.REACTIVATION_STATE, false, "TestProduct", 100, 50))
            {
                form.Show();
                var worker = Ui.Get<System.ComponentModel.BackgroundWorker>(form, "bckProductLoading");
                // Waiting for the worker as well makes sure the listing has fully ended before the
                // buttons are checked.
                Assert.True(Ui.WaitFor(() => Ui.Get<Label>(form, "NoItemLBL").Visible && !worker.IsBusy));
                Assert.False(Ui.Get<DataGridView>(form, "productGrid").Visible);
                Button reactivate = Ui.Get<Button>(form, "btnReactivate");
                Ui.Get<CheckBox>(form, "chkboxAgree").Checked = true;
                Assert.False(reactivate.Enabled);
                Ui.Get<RadioButton>(form, "radioOffline").Checked = true;
                Assert.True(reactivate.Enabled);

                Ui.Get<RadioButton>(form, "radioOnline").Checked = true;
                // Any boxes the online reactivation raises are answered but not checked; only the
                // open TestConnectionDialog is asserted.
                Ui.Answer(() => Ui.Click(form, "btnReactivate_Click"));
                Assert.Single(Application.OpenForms.OfType<TestConnectionDialog>());
                CloseConnectionTests();
            }
        }
    }
}
