/*
 * Shows a license deactivation dialog that loads the activated products in the background and lets
 * the user deactivate them online or pass them to a manual flow. Each time the form becomes
 * visible it creates a fresh product model, and RefreshGrid starts the worker. The worker's DoWork
 * fills productModel, and its completion handler shows either the grid or the empty-list label.
 * Until that completion runs, the offline option, the agreement box and the deactivate button stay
 * disabled. The checkbox and both radio handlers share one rule for enabling the deactivate
 * button, based on the agreement, the chosen mode and the count UpdateGrid returns.
 * ProcessDeactivate then either calls the online API with the model's activation IDs or hides this
 * form and opens ManualActivation with them.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using CWWebAPI;
using CWWebAPI.Model;
using CWActivationUI.Helper;
using CWWebAPI.FLexNetLib;

namespace CWActivationUI
{
    public partial class DeactivationForm : ParentForm
    {
        /// <summary>
        /// Passes the dialog state, server flag, product name and position to the base form, places
        /// the window at x, y and replaces designer text with strings from GetPropertyValue. It
        /// then starts in a waiting layout with the grid and labels hidden and the actionable
        /// controls disabled.
        /// </summary>
        public DeactivationForm(State state,bool isServer,String productName, int x, int y): base(state, isServer, productName, x, y)
        {
            InitializeComponent();
            Helper.Helper.SetDialogPosition(x, y,this);
            productGrid1.RowHeadersVisible = false;
            //labels and Buttons
            this.Text = GetPropertyValue("TITLE_DEACTIVATIONFORM");
            DeactMainlbl.Text = GetPropertyValue("LBL_HEADER_TITLE_DEACTIVATE");
            btnDeactivate.Text = GetPropertyValue("BTN_LBL_DEACTIVATE");
            btnCancel.Text = GetPropertyValue("BTN_LBL_CANCEL");
            btnHelp.Text = GetPropertyValue("BTN_LBL_HELP");
            chkboxAgree.Text = GetPropertyValue("chkboxAgree");
            Agree_Lbl.Text = GetPropertyValue("Agree_Lbl");
            Options_Group_Box.Text = GetPropertyValue("Options_Group_Box_Deactivate");
            SUB_HEADER_DEACTIVATE.Text = GetPropertyValue("SUB_HEADER_DEACTIVATE");
            radioOnline.Text = GetPropertyValue("radioOnline");
            radioOffline.Text = GetPropertyValue("RADIOOFFLINE_DEACTIVATE");
            productListLbl.Text = GetPropertyValue("LIST_PRODUCTS");
            productGrid1.Hide();
            productListLbl.Hide();
            NoItemLBL.Hide();
            btnDeactivate.Enabled = false;
            radioOffline.Enabled = false;
            // Leaves radioOnline, which the designer checks, as the starting mode.
            radioOffline.Checked = false;
            chkboxAgree.Enabled = false;
            btnCancel.Select();
            // Selection colors equal the normal colors, so the read-only grid never shows a
            // highlighted row.
            productGrid1.DefaultCellStyle.SelectionBackColor = productGrid1.DefaultCellStyle.BackColor;
            productGrid1.DefaultCellStyle.SelectionForeColor = productGrid1.DefaultCellStyle.ForeColor;
        }
        /// <summary>
        /// Runs on the worker thread, so it must not touch controls; it only fills productModel
        /// through the ref argument for the completion handler to read.
        /// </summary>
        private void backgroundWorker1_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            
            new CommonLibrary().getAllActiveProducts(isServer, ref productModel, dialogueState, this.STRSTATES);
        }

        private void backgroundWorker1_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            // For example, two active products give two rows, so the grid is filled, shown and
            // updated for the current mode; zero rows show only NoItemLBL.
            if (productModel.dt.Rows.Count > 0)
            {
                FillData(productGrid1, productModel);
                productGrid1.Show();
                productListLbl.Show();
                UpdateGrid(productGrid1, productModel, radioOffline.Checked, 4);
            }
            else
            {
                NoItemLBL.Show();
            }
            loadingLbl.Hide();
            loadingPicBox.Hide();
            // These controls stay disabled while loading so the button state is never computed
            // against a model still being filled; it is computed now that the model is full.
            radioOffline.Enabled = true;
            chkboxAgree.Enabled = true;
            chkboxAgree_CheckedChanged(sender, e);

        }
        /// <summary>
        /// Online mode asks for confirmation, checks the network and deactivates all remaining IDs
        /// in one call. Offline mode hides this form and hands the IDs to ManualActivation. If
        /// neither radio is checked, only the cursor changes.
        /// </summary>
        private void ProcessDeactivate()
        {
            this.Cursor = Cursors.WaitCursor;
            if (radioOnline.Checked)
            {
                if (MessageBoxEx.Show(this, GetPropertyValue("IDS_CW_LIC_MGR_MSG_TS_DEACTIVATE_CONFIRM"), GetPropertyValue("LBL_CAPTION_SURE"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question) == DialogResult.OK)
                {
                    CONNETIONSTATE res = NetworkConnection.CheckNetwork();
                    IWebApi lib = new OnlineAPI();
                    if (res != CONNETIONSTATE.CONNECTED)
                    {
                        // Resets the cursor here because the early return skips the reset at the
                        // end of the method.
                        this.Cursor = Cursors.Default;
                        CWWebAPI.Logger.LogInstance.WriteLog("ONLINE DEACTIVATION",isServer, "ProcessDeactivate", res.ToString(), "", "Something wrong with internet. Please check your internet connection.");
                        TestConnectionDialog testCon = new TestConnectionDialog(this.dialogueState,this.isServer,this.productName, x, y, lib.GetLastError());
                        Helper.Helper.CenterWindow(this.Handle, testCon.Handle);
                        testCon.Owner = this;
                        testCon.Show();
                        return;
                    }

                    // Removes from the model's own set each ID whose state is
                    // REACHED_TO_MACHINE_ACTIVATED_LIMIT, with one API query per ID, so those IDs
                    // are not sent. The set is changed in place, so later attempts from this same
                    // load also lack them.
                    productModel.ActivationIds.RemoveWhere(id => {
                        return lib.GetActivationIDState(isServer, id) == APISTATUS.REACHED_TO_MACHINE_ACTIVATED_LIMIT;
                    });

                    // The array is sized to the remaining set, so an emptied set sends an empty
                    // list.
                    string[] keyArr = new string[productModel.ActivationIds.Count];
                    productModel.ActivationIds.CopyTo(keyArr);

                    if (lib.DeactivateAllProduct(isServer, this.productName, keyArr.ToList()) == APISTATUS.SUCCESS)
                    {
                        if (MessageBoxEx.Show(this, GetPropertyValue("DEACTIVATION_SUCCESS_MSG"), GetPropertyValue("DEACTIVATION_SUCCESS_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Information) == DialogResult.OK)
                        {
                            // Closes the form once the user acknowledges success.
                            this.Dispose();
                        }
                    }
                    else
                    {
                        // Any non-success status is logged as UNKNOWN_EXP, and the dialog receives
                        // lib.GetLastError().
                        Logger.LogInstance.WriteLog("ONLINE DEACTIVATION",isServer, "ProcessDeactivate", APISTATUS.UNKNOWN_EXP.ToString(), "", "Error while deactivating. Please try again.");
                        TestConnectionDialog testCon = new TestConnectionDialog(this.dialogueState, this.isServer, this.productName, x, y, lib.GetLastError());
                        Helper.Helper.CenterWindow(this.Handle, testCon.Handle);
                        testCon.Owner = this;
                        testCon.Show();
                    }
                }

            }
            else if (radioOffline.Checked)
            {
                // Perform Offline Deactivation
                // Show Offline Activation Code Navigator

                this.Hide();
                ManualActivation man = new ManualActivation(this.dialogueState, this.isServer, this.productName, x, y, productModel.ActivationIds);
                Helper.Helper.CenterWindow(this.Handle, man.Handle);
                man.Owner = this;
                man.Show();
            }
            this.Cursor = Cursors.Default;
        }
        
        /// <summary>
        /// Click handler for btnDeactivate, wired in the designer; it forwards to the parameterless
        /// overload.
        /// </summary>
        private void ProcessDeactivate(object sender, EventArgs e)
        {
            ProcessDeactivate();
        }


        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Dispose closes the form, and this instance cannot be shown again.
            this.Dispose();
        }

        /// <summary>
        /// UpdateGrid runs only when there are rows, so an empty table passes zero to
        /// ChangeButtonState. For example, three rows with UpdateGrid returning 1 pass 2.
        /// </summary>
        private void chkboxAgree_CheckedChanged(object sender, EventArgs e)
        {
            int checkedTotal = 0;
            if ( productModel.dt.Rows.Count > 0)
            {
                checkedTotal = UpdateGrid(productGrid1, productModel, radioOffline.Checked, 4);
            }
            btnDeactivate.Enabled = ChangeButtonState(chkboxAgree.Checked, radioOffline.Checked, productModel.dt.Rows.Count - checkedTotal);
        }

        /// <summary>
        /// CheckedChanged fires for the radio losing its check as well as for the one gaining it.
        /// The guard makes only the newly checked radio recompute, once per switch.
        /// </summary>
        private void radioOnline_CheckedChanged(object sender, EventArgs e)
        {
            if (radioOnline.Checked)
            {
                int checkedTotal = 0;
                if ( productModel.dt.Rows.Count > 0)
                {
                    checkedTotal = UpdateGrid(productGrid1, productModel, radioOffline.Checked, 4);
                }
                btnDeactivate.Enabled = ChangeButtonState(chkboxAgree.Checked, radioOffline.Checked, productModel.dt.Rows.Count - checkedTotal);
            }
        }

        private void radioOffline_CheckedChanged(object sender, EventArgs e)
        {
            if (radioOffline.Checked)
            {
                int checkedTotal = 0;
                if (productModel.dt.Rows.Count > 0)
                {
                    checkedTotal= UpdateGrid(productGrid1, productModel, radioOffline.Checked,4);  
                }
                btnDeactivate.Enabled = ChangeButtonState(chkboxAgree.Checked, radioOffline.Checked,productModel.dt.Rows.Count - checkedTotal);
            }
        }

        /// <summary>
        /// Reads the link target from activation resources, passing null as the second argument,
        /// and hands it to Process.Start.
        /// </summary>
        private void PrivacyPolicy_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            string PrivacyPolicyURL = GetResActivationValue("PRIVACY_POLICY_URL", null);
            System.Diagnostics.Process.Start(PrivacyPolicyURL);
        }

        /// <summary>
        /// Puts the form back into its waiting layout before loading. RunWorkerAsync throws
        /// InvalidOperationException while the worker is busy, so this must not be called again
        /// until the previous load completes.
        /// </summary>
        public void RefreshGrid()
        {
            loadingLbl.Show();
            loadingPicBox.Show();
            productGrid1.Hide();
            productListLbl.Hide();
            NoItemLBL.Hide();
            btnDeactivate.Enabled = false;
            radioOffline.Enabled = false;
            chkboxAgree.Enabled = false;
            btnCancel.Select();
            this.backgroundWorker1.RunWorkerAsync();
        }

        /// <summary>
        /// Uses the same help file and topic as the F1 handler, so a change must be made in both
        /// places.
        /// </summary>
        private void btnHelp_Click(object sender, EventArgs e)
        {
            String pPathName;
            pPathName = "CWLicenseMgr.chm";
            Help.ShowHelp(this, pPathName, HelpNavigator.TopicId, ChmHelpConstants.IDH_DEACTIVATE_LICENSE);           //Deactivate
        }
        private void DeactivationForm_VisibleChanged(object sender, EventArgs e)
        {
            if (this.Visible)
            {
                // Each time the form becomes visible, the model is replaced by a new one before
                // reloading, so rows and IDs from an earlier load do not carry over.
                productModel = new Product(dialogueState);
                RefreshGrid();
            }
        }

        private void DeactivationForm_KeyUp(object sender, KeyEventArgs e)
        {
            // F1 opens help topic 1019, the one shared with the Help button.
            if (e.KeyCode == Keys.F1)
            {
                String pPathName;
                pPathName = "CWLicenseMgr.chm";
                Help.ShowHelp(this, pPathName, HelpNavigator.TopicId, ChmHelpConstants.IDH_DEACTIVATE_LICENSE);           //Deactivate
            }
        }
    }
}
