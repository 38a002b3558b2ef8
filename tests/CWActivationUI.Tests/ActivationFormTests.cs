/*
 * Drives ActivationForm through its handlers while every licence request is refused, and checks
 * which dialogs and messages each path brings up and what stays listed. Each form test opens a
 * fresh form in the activation state at (100, 50) and disposes of it at the end. Ids go in through
 * the entitlement text box and the add handler.
 */
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using CWActivationUI.Properties;
using CWWebAPI;
using CWWebAPI.Model;
using Xunit;

namespace CWActivationUI.Tests
{
    public class ActivationFormTests
    {
        /// <summary>
        /// Nineteen characters, longer than the sixteen the length check refuses.
        /// </summary>
        const string Id = "ABCD-1234-EFGH-5678";

        static ActivationForm Start()
        {
            var form = new ActivationForm(State.ACTIVATION_STATE, false, "TestProduct", 100, 50);
            form.Show();
            return form;
        }

        static void Add(ActivationForm form, string id)
        {
            Ui.Get<TextBox>(form, "txtEntitlementNo").Text = id;
            Ui.Click(form, "add_Click");
        }

        static IEnumerable<object> Listed(ActivationForm form)
        {
            return Ui.Get<ListBox>(form, "ActivationIdListBox").Items.Cast<object>().ToList();
        }

        [Fact]
        public void FindMyProductIsRefusedByTheLicenceServerAndOpensTheConnectionTest()
        {
            using (var form = Start())
            {
                int dialogX = 0;
                var seen = Ui.Answer(() => { Add(form, Id); Ui.Click(form, "findmyproduct_Click"); }, d => dialogX = ((ParentForm)d).x);
                Assert.Equal(new[] { "TestConnectionDialog" }, seen);
                // 100 is the x that Start gives the form, so the dialog is placed from the form's
                // position.
                Assert.Equal(100, dialogX);
                // On an unknown web error the id stays listed and no product is shown.
                Assert.Equal(new object[] { Id }, Listed(form));
                Assert.Equal(0, Ui.Get<DataGridView>(form, "productGrid").Rows.Count);
            }
        }

        [Fact]
        public void AnIdOfSixteenCharactersIsRefusedAndATrimmedRepeatIsSkipped()
        {
            using (var form = Start())
            {
                // The first id is refused for its length. The third differs from the second only
                // by a leading space, so after trimming it counts as a repeat. Each message is
                // compared as "title|message".
                var seen = Ui.Answer(() => { Add(form, "1234567890123456"); Add(form, "12345678901234567"); Add(form, " 12345678901234567"); });
                Assert.Equal(new[] { Resources.ACTIVATION_ID_ERROR_TITLE + "|" + Resources.ACTIVATION_ID_ERROR_MSG,
                                     Resources.ACTIVATION_ID_ALREADY_ADDED_TITLE + "|" + Resources.ACTIVATION_ID_ALREADY_ADDED_MSG }, seen);
                Assert.Equal(new object[] { "12345678901234567" }, Listed(form));
            }
        }

        [Fact]
        public void OfflineWithAgreementOpensManualActivationForTheIds()
        {
            using (var form = Start())
            {
                Add(form, Id);
                // Setting Checked does not raise Click, so the click handler is invoked as well.
                Ui.Get<RadioButton>(form, "radioOffline").Checked = true;
                Ui.Click(form, "radioOffline_Click");
                Ui.Get<CheckBox>(form, "chkboxAgree").Checked = true;
                List<object> ids = null;
                var seen = Ui.Answer(() => Ui.Click(form, "btnActivate_Click"), d => ids = Ui.Get<ListBox>(d, "actListBox").Items.Cast<object>().ToList());
                Assert.Equal(new[] { "ManualActivation" }, seen);
                Assert.Equal(new object[] { Id }, ids);
            }
        }

        [Fact]
        public void ARefusedLookupCarriesAnErrorCodeTheProgramCanShow()
        {
            IWebApi api = new OnlineAPI();
            Product product = new Product(State.InitialState);
            Assert.Equal(APISTATUS.WEB_UNKNOWN_ERROR, api.GetAllProduct(false, Id, ref product));
            // The code must be one the ErrorCode resources hold, since TestConnectionDialog shows
            // that text in place of the raw error message.
            Assert.False(string.IsNullOrEmpty(ErrorCode.ResourceManager.GetString(api.GetLastError().ErrorCode.ToString())));
        }
    }
}
