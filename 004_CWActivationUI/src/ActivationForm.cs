/*
 * Drives the product activation dialog: the user types activation IDs, adds them to a list, looks
 * up their products online and then activates either online or manually by e-mail. Each added ID
 * is kept both in the list box and in the items set. Find My Product takes them out of both again
 * when a lookup rejects them. The online path needs a Find My Product run after the last Add
 * before Activate passes checkForError, while the offline path only needs the agreement box
 * ticked. Choosing the offline option hides the product grid and moves the bottom controls up;
 * choosing online puts them back at the spots saved in the constructor.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using CWWebAPI;
using CWWebAPI.Helper;
using CWWebAPI.Model;
using System.Diagnostics;
using CWActivationUI.Helper;
using CWActivationUI.Dialog;

namespace CWActivationUI
{
    public partial class ActivationForm : ParentForm
    {
        #region Private Variables 
        /// <summary>
        /// Set of the trimmed activation IDs added so far, kept in step with ActivationIdListBox;
        /// the set is what rejects duplicates and what the offline path hands to ManualActivation.
        /// </summary>
        HashSet<string> items = new HashSet<string>();
        #endregion
        HashSet<string> selectedList = new HashSet<string>();
        /// <summary>
        /// Designer positions of the bottom controls, captured once in the constructor, so
        /// HideControls and ShowControls always work from these values and never from the current,
        /// possibly shifted, spots.
        /// </summary>
        private System.Drawing.Point origActivateButtonLoc;
        private System.Drawing.Point origCancelButtonLoc;
        private System.Drawing.Point origHelpButtonLoc;
        private System.Drawing.Point origAgreeCheckBoxLoc;
        private System.Drawing.Point origPrivacyPolicyLoc;
        private System.Drawing.Point origAgreeLabelLoc;
        /// <summary>
        /// True when Find My Product has run since the last ID was added; AddActivationIDList
        /// clears it and findmyproduct_Click sets it, and checkForError reads it for the online
        /// path.
        /// </summary>
        private Boolean findmyproductState = true;
        /// <summary>
        /// Pixels the bottom controls move up when the grid area is hidden; for example Activate
        /// goes from Y 524 to 309.
        /// </summary>
        private const int nRepositionOffset = 215;

        /// <summary>
        /// Builds the layout, places the dialog at x, y, then swaps the placeholder captions for
        /// texts looked up by key through GetPropertyValue.
        /// </summary>
        public ActivationForm(State state, bool isServer, string productName, int x, int y) : 
            base(state, isServer, productName, x, y)
        {
            InitializeComponent();
            Helper.Helper.SetDialogPosition(x, y, this);
            productGrid.RowHeadersVisible = false;
            Act_ID_LBL.Text = GetPropertyValue("Act_ID_LBL");
            Find_My_Product_Btn.Text = GetPropertyValue("Find_My_Product_Btn");
            Options_Group_Box.Text = GetPropertyValue("Options_Group_Box");
            radioOnline.Text = GetPropertyValue("radioOnline");
            radioOffline.Text = GetPropertyValue("radioOffline");
            chkboxAgree.Text = GetPropertyValue("chkboxAgree");
            Agree_Lbl.Text = GetPropertyValue("Agree_Lbl");
            btnCancel.Text = GetPropertyValue("BTN_LBL_CANCEL");
            btnHelp.Text = GetPropertyValue("BTN_LBL_HELP");
            productList_LBL.Text = GetPropertyValue("PRODUCTLIST_LBL");
            //This is for Hiding Controls when offline radio-button is selected.
            origActivateButtonLoc = btnActivate.Location;
            origCancelButtonLoc = btnCancel.Location;
            origHelpButtonLoc = btnHelp.Location;
            origAgreeCheckBoxLoc = chkboxAgree.Location;
            origPrivacyPolicyLoc = PrivacyPolicy.Location;
            origAgreeLabelLoc = Agree_Lbl.Location;
            // Select, ActiveControl and Focus together make the ID box take the caret when the
            // dialog opens.
            txtEntitlementNo.Select();
            this.ActiveControl = txtEntitlementNo;
            txtEntitlementNo.Focus();
            
            // Add stays off until txtEntitlementNo_TextChanged sees at least one character.
            add.Enabled = false;
        }

        /// <summary>
        /// Reads a public property by name through reflection; if no such property exists
        /// GetProperty returns null and the GetValue call throws.
        /// </summary>
        public static object GetPropValue(object src, string propName)
        {
            return src.GetType().GetProperty(propName).GetValue(src, null);
        }

        /// <summary>
        /// Once the entitlement setting holds a value, Activate starts disabled. Only the demo
        /// dialog state gets the activation title, body text and button caption.
        /// </summary>
        private void ActivationForm_Load(object sender, EventArgs e)
        {
            if (CWActivationUI.Properties.Settings.Default.EntitlementId != null)
                btnActivate.Enabled = false;

            if (dialogueState == State.DemoDialog)
            {
                this.Text = GetPropertyValue("TITLE_ACTIVATIONFORM");
                Act_Main_Text.Text = GetPropertyValue("Act_Main_Text_Activation");
                btnActivate.Text= GetPropertyValue("BTN_LBL_ACTIAVTE");
                // GetEnvironment overwrites env; true picks the normal header text, false the UAT
                // one.
                Boolean env = true;
                OnlineAPI.GetEnvironment(ref env);
                if (env)
                    ActMainlbl.Text = GetPropertyValue("LBL_HEADER_TITLE_ACTIVATE");
                else
                    ActMainlbl.Text= GetPropertyValue("LBL_HEADER_TITLE_ACTIVATE_UAT");
            }

        }
        /// <summary>
        /// Enter in the ID box (character 13) does the same as the Add button, minus the change to
        /// the Activate button.
        /// </summary>
        private void EntitleListBoxKeyPressed(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == 13)
            {
                AddActivationIDList(txtEntitlementNo.Text);
            }
        }

        private void PrivacyPolicy_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            //This is for TERMS AND CONDITIONS.
            System.Diagnostics.Process.Start(GetResActivationValue("PRIVACY_POLICY_URL"));
        }

        /// <summary>
        /// Dispose closes the dialog outright without returning a result.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            Dispose();
        }

        /// <summary>
        /// An ID counts as valid only when it has more than 16 characters, e.g. 16 fails and 17
        /// passes; the length is measured before AddActivationIDList trims it, so surrounding
        /// spaces count.
        /// </summary>
        public bool ValidatingEntitlementID(string id)
        {
            if (id.Length > 16)
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// When checkForError passes, online with grid rows opens the user detail form, online with
        /// an empty grid or offline with no IDs shows an error, and offline with IDs opens the
        /// manual activation form.
        /// </summary>
        private void btnActivate_Click(object sender, EventArgs e)
        {
            try
            {
                if (checkForError())
                {                   
                    if (radioOnline.Checked && productGrid.Rows.Count > 0)
                    {
                        // The list box itself is passed on, so the user detail form sees the IDs
                        // that survived Find My Product.
                        UserDetailForm frm = new UserDetailForm(dialogueState, isServer, productName, x, y, this, ActivationIdListBox);
                        Helper.Helper.CenterWindow(Handle, frm.Handle);
                        frm.Owner = this;

                        frm.ShowDialog();
                    }
                    else if (radioOnline.Checked && productGrid.Rows.Count <= 0)
                    {
                        MessageBoxEx.Show(this, GetPropertyValue("VALID_ACTIVATION_ID_ERR_MSG"), GetPropertyValue("VALID_ACTIVATION_ID_ERR_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                    }
                    else if (radioOffline.Checked && items.Count > 0)
                    {
                        // This can remove disabled or already activated IDs from items and the
                        // list box; the manual form opens only if at least one ID is left.
                        if (CheckForActivationIDState(ref items))
                        {
                            // The dialog hides before the manual activation form opens, so only
                            // that form stays on screen.
                            this.Hide();
                            ManualActivation frm = new ManualActivation(dialogueState, isServer, productName, x, y, items);
                            Helper.Helper.CenterWindow(Handle, frm.Handle);
                            frm.Owner = this;
                            frm.ShowDialog();
                        }
                    }
                    else if (radioOffline.Checked && items.Count == 0)
                    {
                        MessageBoxEx.Show(this, GetPropertyValue("ERRMSG_ENTER_ACTIVATIONS"), GetPropertyValue("VALID_ACTIVATION_ID_ERR_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Error);
                    }
                }
                else if (!chkboxAgree.Checked)
                {
                    MessageBoxEx.Show(this, GetResActivationValue("MSG_PRIVACY_POLICY"), GetResActivationValue("PRIVACY_POLICY"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                }
            }

            catch (Exception ex)
            {
                Logger.LogInstance.WriteLog("ONLINE OFFILINE TRY CATCH", isServer, "btnActivate_Click", APISTATUS.WEB_ERROR.ToString(), ex.Message, "Error while Activating");
                MessageBoxEx.Show(this, ex.Message, GetResActivationValue("ERROR_CAPTION"), MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {

             // Resets the cursor on every path, including after an exception.
             Cursor.Current = Cursors.Default;
            }
        }

        /// <summary>
        /// Looks up each listed ID in turn: checks the local state first, then asks the web API,
        /// then fills the grid or collects the ID for removal. The ID list is not changed inside
        /// the loop.
        /// </summary>
        private void findmyproduct_Click(object sender, EventArgs e)
        {
            Cursor.Current = Cursors.WaitCursor;
            // Set before the lookups, so checkForError at the end passes on the online path even
            // if some IDs were rejected.
            findmyproductState = true;
            if (ActivationIdListBox.Items.Count > 0)
            {
                IWebApi webApi = new OnlineAPI();
                // One Product object is reused for every ID; Initialize resets it to the current
                // ID before each check.
                Product product = new Product(State.InitialState);

                int count = 0;
                var removeItems = new List<string>();
                foreach (var item in ActivationIdListBox.Items)
                {
                    count++;
                    string activationID = item.ToString();

                    product.Initialize(isServer, activationID);

                    // The wait notice goes on every message except the last ID's, and only when
                    // there are two or more; with three IDs, counts 1 and 2 get it and count 3
                    // gets an empty string.
                    string msg = ActivationIdListBox.Items.Count != count && ActivationIdListBox.Items.Count>1 ? GetResActivationValue(ResStringKeys.MSG_WAIT_WHILE_FETCHING) : "";

                    product.isActIdActivatable = CheckIfLicenseExistOnMachine(ref product, activationID, msg);

                    // An ID that is already activated or disabled still gets its grid row, but it
                    // is dropped from the list and the web lookup is skipped.
                    if (!product.isActIdActivatable)
                    {
                        removeItems.Add(activationID);

                        UpdateGrid(product);
                        continue;
                    }
                    // GetAllProduct can change product through ref, so later checks read its
                    // updated fields.
                    switch (webApi.GetAllProduct(isServer, activationID, ref product))
                    {                      
                        case APISTATUS.Successfull:
                            UpdateGrid(product);
                            break;

                        case APISTATUS.ActivationIdExpired:
                            removeItems.Add(activationID);
                            Logger.LogInstance.WriteLog("SEARCHING PRODUCTS", isServer, "findmyproduct_Click", APISTATUS.ActivationIdExpired.ToString(), activationID, string.Format("Expired activation ID ({0}) provided. Removing it from product from list. {1} ", item, msg));
                            MessageBoxEx.Show(this, GetResActivationValue(ResStringKeys.MSG_EXPIRED_ACT_ID, activationID) + " " + Environment.NewLine + " " + msg + " ", GetResActivationValue(ResStringKeys.ERROR_CAPTION), MessageBoxButtons.OK, MessageBoxIcon.Error);
                            continue;

                        case APISTATUS.InvalidActivationURL:
                            removeItems.Add(activationID);
                            Logger.LogInstance.WriteLog("SEARCHING PRODUCTS", isServer, "findmyproduct_Click", APISTATUS.InvalidActivationURL.ToString(), activationID, string.Format("This is not a valid activation id {0}, id does not exist. {1}", item, msg));
                            MessageBoxEx.Show(this, GetResActivationValue(ResStringKeys.MSG_NOT_VALIDACT_ID, activationID) + " " + Environment.NewLine + " " + msg, GetResActivationValue(ResStringKeys.ERROR_CAPTION), MessageBoxButtons.OK, MessageBoxIcon.Error);
                            continue;

                        // The activatable flag is checked again because the web call may have
                        // changed it; if it is now false the row is shown and the ID is kept.
                        case APISTATUS.LicenseFullfilled:
                            if (!product.isActIdActivatable)
                            {
                                UpdateGrid(product);
                                continue;
                            }
                            removeItems.Add(activationID);
                            Logger.LogInstance.WriteLog("SEARCHING PRODUCTS", isServer, "findmyproduct_Click", APISTATUS.LicenseFullfilled.ToString(), activationID, string.Format("No License left for provided for activation id {0}. All license are fullfilled. {1}", item, msg));
                            MessageBoxEx.Show(this, GetResActivationValue(ResStringKeys.MSG_NO_LIC_LEFT, activationID) + " " + Environment.NewLine + " " + GetResActivationValue(ResStringKeys.MSG_DEACTIVATE_LICENSE) + " " + Environment.NewLine + " " + msg, GetResActivationValue(ResStringKeys.ERROR_CAPTION), MessageBoxButtons.OK, MessageBoxIcon.Error);
                            continue;

                        case APISTATUS.InvalidAPIUsage_EProvidedIsServerActivationId:
                            removeItems.Add(activationID);
                            Logger.LogInstance.WriteLog("SEARCHING PRODUCTS", isServer, "findmyproduct_Click", APISTATUS.InvalidAPIUsage_EProvidedIsServerActivationId.ToString(), activationID, "You have provided server activation ID instead of client activation ID. " + msg);
                            MessageBoxEx.Show(this, GetResActivationValue(ResStringKeys.MSG_SERVER_ACT_ID, activationID) + " " + Environment.NewLine + " " + msg, GetResActivationValue(ResStringKeys.ALERT_INCORRECT_ACTIVATION_ID), MessageBoxButtons.OK, MessageBoxIcon.Error);
                            continue;

                        case APISTATUS.InvalidAPIUsage_EProvidedIsClientActivationId:
                            removeItems.Add(activationID);
                            Logger.LogInstance.WriteLog("SEARCHING PRODUCTS", isServer, "findmyproduct_Click", APISTATUS.InvalidAPIUsage_EProvidedIsClientActivationId.ToString(), activationID, "You have provided client activation ID instead of server activation ID. " + msg);
                            MessageBoxEx.Show(this, GetResActivationValue(ResStringKeys.MSG_CLIENT_ACT_ID, activationID) + " " + Environment.NewLine + " " + msg, GetResActivationValue(ResStringKeys.ALERT_INCORRECT_ACTIVATION_ID), MessageBoxButtons.OK, MessageBoxIcon.Error);
                            continue;

                        // An unknown web error keeps the ID in the list and opens the connection
                        // test dialog with the API's last error; other statuses not listed here
                        // fall through with no action.
                        case APISTATUS.WEB_UNKNOWN_ERROR:
                            Logger.LogInstance.WriteLog("SEARCHING PRODUCTS", isServer, "findmyproduct_Click", APISTATUS.WEB_ERROR.ToString(), activationID, webApi.GetLastError().ErrorMessage);
                            TestConnectionDialog frm = new TestConnectionDialog(dialogueState, isServer, productName, x, y, webApi.GetLastError());
                            Helper.Helper.CenterWindow(Handle, frm.Handle);
                            frm.Owner = this;
                            frm.ShowDialog();
                            break;
                    }
                }

                // Removing from the list box inside the foreach above would break its enumeration,
                // so the rejected IDs are dropped here from both the list box and the items set.
                removeItems.ForEach(item => { ActivationIdListBox.Items.Remove(item); items.Remove(item);});

                // Activate follows checkForError only when IDs were listed; an empty list leaves
                // the button as it was.
                btnActivate.Enabled = checkForError();
            }
            Cursor.Current = Cursors.Default;
        }

        private void chkboxAgree_CheckedChanged(object sender, EventArgs e)
        {
            btnActivate.Enabled = checkForError();
        }

        /// <summary>
        /// Decides whether Activate may be used: offline needs only the ticked box, and online
        /// needs the ticked box plus a finished Find My Product. The ticked-but-not-found case also
        /// shows an error, so each call from a toggle can open a message box.
        /// </summary>
        private bool checkForError()
        {
            if (chkboxAgree.Checked && radioOffline.Checked)
            {
                return true;
            }
            else if (chkboxAgree.Checked && findmyproductState)
            {
                return true;
            }
            else if (chkboxAgree.Checked && !findmyproductState)
            {
                MessageBoxEx.Show(this, GetPropertyValue("ERRMSG_FINDMYPRODUCT"), GetPropertyValue("ERROR_DIALOG_CAPTION"), MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
            return false;
        }

        /// <summary>
        /// Both radio handlers run on click and then recompute the Activate state, since the
        /// offline rule in checkForError differs from the online one.
        /// </summary>
        private void radioOnline_Click(object sender, EventArgs e)
        {
            if (radioOnline.Checked)
            {
                ShowControls();
            }
            else
            {
                HideControls();
            }
            btnActivate.Enabled = checkForError();
        }

        private void radioOffline_Click(object sender, EventArgs e)
        {
            if (radioOffline.Checked)
            {
                HideControls();
            }
            else
            {
                ShowControls();
            }
            btnActivate.Enabled = checkForError();
        }

        /// <summary>
        /// In online mode Activate is switched off, because the new ID still needs Find My Product;
        /// offline leaves it on.
        /// </summary>
        private void add_Click(object sender, EventArgs e)
        {
            btnActivate.Enabled = radioOnline.Checked ? false : true;

            txtEntitlementNo.Focus();
            AddActivationIDList(txtEntitlementNo.Text);


        }

        /// <summary>
        /// Adds the trimmed ID only when it passes the length check and is not already in items.
        /// Each success widens list selection, enables Find My Product, clears the box and marks
        /// the lookup as stale.
        /// </summary>
        private void AddActivationIDList(string id)
        {
            if (ValidatingEntitlementID(id))
            {
                txtEntitlementNo.Text = txtEntitlementNo.Text.Trim();
                // HashSet.Add returns false for a duplicate, which sends control to the
                // already-added message.
                if (items.Add(txtEntitlementNo.Text))
                {
                    ActivationIdListBox.SelectionMode = SelectionMode.MultiSimple;

                    ActivationIdListBox.Items.Add(txtEntitlementNo.Text);
                    Find_My_Product_Btn.Enabled = true;
                    txtEntitlementNo.Text = "";
                    findmyproductState = false;
                }
                else
                {
                    MessageBoxEx.Show(this, GetPropertyValue("ACTIVATION_ID_ALREADY_ADDED_MSG"), GetPropertyValue("ACTIVATION_ID_ALREADY_ADDED_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Error);
                }
            }
            else
            {
                MessageBoxEx.Show(this, GetPropertyValue("ACTIVATION_ID_ERROR_MSG"), GetPropertyValue("ACTIVATION_ID_ERROR_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private void Act_ID_LBL_Click(object sender, EventArgs e)
        {

        }

        //This is for Hiding Controls when offline radio-button is selected.
        //Save the locations in Form Constructor
        private void ShowControls()
        {
            btnActivate.Location = new System.Drawing.Point(origActivateButtonLoc.X, origActivateButtonLoc.Y);
            btnCancel.Location = new System.Drawing.Point(origCancelButtonLoc.X, origCancelButtonLoc.Y);
            btnHelp.Location = new System.Drawing.Point(origHelpButtonLoc.X, origHelpButtonLoc.Y);
            chkboxAgree.Location = new System.Drawing.Point(origAgreeCheckBoxLoc.X, origAgreeCheckBoxLoc.Y);
            PrivacyPolicy.Location = new System.Drawing.Point(origPrivacyPolicyLoc.X, origPrivacyPolicyLoc.Y);
            Agree_Lbl.Location = new System.Drawing.Point(origAgreeLabelLoc.X, origAgreeLabelLoc.Y);
            productList_LBL.Show(); 
            productGrid.Show();
            Find_My_Product_Btn.Show();
            this.Height = 600;
        }

        //This is for Hiding Controls when offline radio-button is selected.
        private void HideControls()
        {
            btnActivate.Location = new System.Drawing.Point(origActivateButtonLoc.X, origActivateButtonLoc.Y - nRepositionOffset);
            btnCancel.Location = new System.Drawing.Point(origCancelButtonLoc.X, origCancelButtonLoc.Y - nRepositionOffset);
            btnHelp.Location = new System.Drawing.Point(origHelpButtonLoc.X, origHelpButtonLoc.Y - nRepositionOffset);
            chkboxAgree.Location = new System.Drawing.Point(origAgreeCheckBoxLoc.X, origAgreeCheckBoxLoc.Y - nRepositionOffset);
            PrivacyPolicy.Location = new System.Drawing.Point(origPrivacyPolicyLoc.X, origPrivacyPolicyLoc.Y - nRepositionOffset);
            Agree_Lbl.Location = new System.Drawing.Point(origAgreeLabelLoc.X, origAgreeLabelLoc.Y - nRepositionOffset);
            productList_LBL.Hide();
            Find_My_Product_Btn.Hide();
            productGrid.Hide();
            this.Height = 390;
        }

        /// <summary>
        /// Binds the grid to the product's table, so each call shows the latest product's table. It
        /// then puts the stored entitlement value, if any, followed by a fixed text into one string
        /// and writes it back to the setting.
        /// </summary>
        private void UpdateGrid(Product p)
        {
            
            productGrid.DataSource = p.dt;
            productGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            productGrid.AutoResizeColumns();
            productGrid.AllowUserToAddRows = false;
            productGrid.EditMode = DataGridViewEditMode.EditProgrammatically;
            productGrid.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders);



            List<string> list = new List<string>();

            if (CWActivationUI.Properties.Settings.Default.EntitlementId != null)
            {
                list.Add(CWActivationUI.Properties.Settings.Default.EntitlementId);
            }
            list.Add("Any Value");
            string delimitedActivationIds = String.Empty;
            foreach (string value in list)
            {
                delimitedActivationIds += value;
            }

            CWActivationUI.Properties.Settings.Default.EntitlementId = delimitedActivationIds;
        }

        /// <summary>
        /// Returns false and shows a notice when the product's ActIDstate says the ID is already
        /// activated or disabled; Activatable and any other state return true.
        /// </summary>
        private bool CheckIfLicenseExistOnMachine(ref Product p, string activationId, string message)
        {
            bool applicableActivationID = true;
            switch (p.ActIDstate)
            {
                //If either local or server already has licenses then we will show a dialog menitoning that the actovation is already activated.
                case BackgroundLicenseUpdates.ActivateState.AlreadyActivated:
                    MessageBoxEx.Show(this, GetResActivationValue(ResStringKeys.ALREADY_ACTIVATED_ID, activationId) + " " + message, GetResActivationValue(ResStringKeys.ALREADY_ACTIVATED_ID_TITLE), MessageBoxButtons.OK, MessageBoxIcon.Information);
                    applicableActivationID = false;
                    break;

                case BackgroundLicenseUpdates.ActivateState.ActivationIdDisabled:
                    
                    MessageBoxEx.Show(this, GetResActivationValue(ResStringKeys.ACTIVATION_ID_DISABLED, activationId) + " " + message, GetResActivationValue(ResStringKeys.DISABLED_ACTIVATION_TITLE), MessageBoxButtons.OK, MessageBoxIcon.Information);
                    applicableActivationID = false;
                    break;

                case BackgroundLicenseUpdates.ActivateState.Activatable:
                    break;
            }

            return applicableActivationID;
        }

        /// <summary>
        /// Opens the product activation topic of the help file; ActivationForm_KeyUp does the same
        /// for F1.
        /// </summary>
        private void btnHelp_Click(object sender, EventArgs e)
        {
            //This is for Helpf File.
            string path = "CWLicenseMgr.chm";
            Help.ShowHelp(this, path, HelpNavigator.TopicId, ChmHelpConstants.IDH_CAMWORKS_PRODUCT_ACTIVATION);
        }

        /// <summary>
        /// Asks the common library for the state of each ID and removes IDs in state 2 or 1 from
        /// the set, the list box and items. It then shows one message per group and returns whether
        /// any IDs remain.
        /// </summary>
        private bool CheckForActivationIDState(ref HashSet<string> actIds)
        {
            CommonLibrary commonLibrary = new CommonLibrary();
            List<Tuple<string, int>> removedIds = new List<Tuple<string, int>>();
            string disabledIds = "";
            string alreadyActivatedIds= "";
            foreach (string id in actIds)
            {
                int state = commonLibrary.GetActivationIDState(isServer, id);
                // Found IDs are only collected here, because removing from actIds while
                // enumerating it would throw.
                if (state == 2 || state == 1)
                {
                    removedIds.Add(new Tuple<string, int>(id, state));
                }
            }

            //Remove the item from the Array fido it will be affecteda actual user selection object and will show on which id is riased with the message.
            foreach (Tuple<string, int> id in removedIds)
            {
                // State 2 goes into the disabled list and state 1 into the already activated list,
                // each entry followed by a comma and a space.
                disabledIds += id.Item2 == 2 ? id.Item1+", " : "";
                alreadyActivatedIds += id.Item2 == 1 ? id.Item1+ ", " : "";
                // actIds is the same set as items when called from btnActivate_Click, so the later
                // items.Remove finds nothing left and just returns false.
                actIds.Remove(id.Item1);
                ActivationIdListBox.Items.Remove(id.Item1);
                items.Remove(id.Item1);
            }

            if (removedIds.Count > 0 && !string.IsNullOrEmpty(disabledIds))
            {
                // Remove(Length-2, 1) drops only the last comma and keeps the trailing space, e.g.
                // "A, B, " becomes "A, B ".
                MessageBoxEx.Show(this, GetResActivationValue(ResStringKeys.ACTIVATION_ID_DISABLED, disabledIds.Remove(disabledIds.Length-2,1)) ?? "", GetResActivationValue(ResStringKeys.DISABLED_ACTIVATION_TITLE), MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
            if (removedIds.Count > 0 && !string.IsNullOrEmpty(alreadyActivatedIds))
            {
                MessageBoxEx.Show(this, GetResActivationValue(ResStringKeys.ALREADY_ACTIVATED_ID, alreadyActivatedIds.Remove(alreadyActivatedIds.Length-2,1)) ?? "", GetResActivationValue(ResStringKeys.ALREADY_ACTIVATED_ID_TITLE), MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
            return actIds.Count > 0 ? true : false;
        }

        /// <summary>
        /// Opens the production or UAT licence portal page, chosen by the same environment flag as
        /// the header in ActivationForm_Load.
        /// </summary>
        private void linkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            Boolean env = true;
            OnlineAPI.GetEnvironment(ref env);
            if (env)
                Process.Start("https://activation-portal.example/flexnet/operationsportal/manualActivation_VIEW.do");
            else
                Process.Start("https://activation-portal-uat.example/flexnet/operationsportal/manualActivation_VIEW.do");
        }

        /// <summary>
        /// Add is enabled for any non-empty text, even whitespace; the length check happens only
        /// when the ID is added.
        /// </summary>
        private void txtEntitlementNo_TextChanged(object sender, EventArgs e)
        {
            if (txtEntitlementNo.Text.Length > 0)
                add.Enabled = true;
            else
                add.Enabled = false;
        }

        private void ActivationForm_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                string path = "CWLicenseMgr.chm";
                Help.ShowHelp(this, path, HelpNavigator.TopicId, ChmHelpConstants.IDH_CAMWORKS_PRODUCT_ACTIVATION);
            }
        }
    }

}
