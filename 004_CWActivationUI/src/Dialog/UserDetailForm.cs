using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using CWWebAPI;
using CWWebAPI.Model;
using CWActivationUI.Properties;

namespace CWActivationUI.Dialog
{
    /// <summary>
    /// Asks for the account's user name and e-mail and activates the listed activation ids
    /// online; a refusal opens the connection test.
    /// </summary>
    public partial class UserDetailForm : ParentForm
    {
        private ActivationForm activationForm;
        private ListBox activationIds;

        public UserDetailForm(State state, bool isServer, string productName, int x, int y, ActivationForm owner, ListBox activationIds) : base(state, isServer, productName, x, y)
        {
            InitializeComponent();
            Helper.Helper.SetDialogPosition(x, y, this);
            this.activationForm = owner;
            this.activationIds = activationIds;
            this.Text = GetPropertyValue("TITLE_USERDETAILSFORM");
            MainLbl.Text = GetPropertyValue("LBL_HEADER_TITLE_ACTIVATE");
            UsernameLbl.Text = GetPropertyValue("LBL_MANUAL_DIALOG_USERNAME");
            EmailLbl.Text = GetPropertyValue("LBL_MANUAL_DIALOG_EMAIL");
            btnActivate.Text = GetPropertyValue("BTN_LBL_ACTIAVTE");
            btnCancel.Text = GetPropertyValue("BTN_LBL_CANCEL");
            txtUsername.Text = Settings.Default.Username;
            txtEmailID.Text = Settings.Default.EmailID;
        }

        private void btnActivate_Click(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(txtUsername.Text) || string.IsNullOrEmpty(txtEmailID.Text))
            {
                MessageBoxEx.Show(this, GetPropertyValue("USERNAME_EMAIL_EMPTY"), GetPropertyValue("USERNAME_EMAIL_EMPTY_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            if (!Helper.Helper.EmailValidation(txtEmailID.Text))
            {
                MessageBoxEx.Show(this, GetPropertyValue("INVALID_EMAIL"), GetPropertyValue("INVALID_EMAIL_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
            // Saved before the call, so the next dialog is prefilled whatever its outcome.
            Settings.Default.Username = txtUsername.Text;
            Settings.Default.EmailID = txtEmailID.Text;
            Settings.Default.Save();

            Cursor.Current = Cursors.WaitCursor;
            List<string> ids = activationIds.Items.Cast<object>().Select(item => item.ToString()).ToList();
            IWebApi webApi = new OnlineAPI();
            if (webApi.ActiavteProducts(isServer, ids, txtUsername.Text, txtEmailID.Text, dialogueState, productModel, productName) == APISTATUS.RETURN_SUCCESS)
            {
                Logger.LogInstance.WriteLog("ONLINE ACTIVATION", isServer, "btnActivate_Click", APISTATUS.RETURN_SUCCESS.ToString(), string.Join(",", ids), "Activated Successfully");
                Cursor.Current = Cursors.Default;
                MessageBoxEx.Show(this, GetPropertyValue("LBL_SHOW_DIALOG_SUCCESS_MSG"), GetPropertyValue("TITLE_ACTIVATIONFORM"), MessageBoxButtons.OK, MessageBoxIcon.Information);
                // The activation is done: this dialog and the activation form close.
                Dispose();
                activationForm.Dispose();
            }
            else
            {
                Logger.LogInstance.WriteLog("ONLINE ACTIVATION", isServer, "btnActivate_Click", APISTATUS.RETURN_FAILED.ToString(), string.Join(",", ids), webApi.GetLastError().ErrorMessage);
                Cursor.Current = Cursors.Default;
                TestConnectionDialog frm = new TestConnectionDialog(dialogueState, isServer, productName, x, y, webApi.GetLastError());
                Helper.Helper.CenterWindow(Handle, frm.Handle);
                frm.Owner = this;
                frm.ShowDialog();
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
