/*
 * Lists the activation IDs already active on this machine in a checkbox grid and reactivates the
 * checked ones online, or passes them to a manual activation form. Each time the form's visibility
 * changes, RefreshGrid starts the background worker. DoWork fills productModel off the UI thread,
 * and RunWorkerCompleted fills the grid and unlocks the option and agreement controls. Several
 * handlers recompute whether the Reactivate button is enabled from the agreement box, the chosen
 * mode and GetAllSelected. A successful online reactivation reloads the grid and clears the
 * agreement.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Reflection;
using System.Windows.Forms;
using CWActivationUI.Helper;
using CWWebAPI;
using CWWebAPI.FLexNetLib;
using CWWebAPI.Model;


namespace CWActivationUI
{
    public partial class ReactivateForm : ParentForm
    {
        /// <summary>
        /// Passes the stored position to both the base form and SetDialogPosition. The designer
        /// sets StartPosition to Manual, so Windows does not move the dialog afterwards.
        /// </summary>
        public ReactivateForm(State state, bool isServer, string productName, int x, int y) : base(state, isServer, productName, x, y)
        {
            Helper.Helper.SetDialogPosition(x, y, this);
            InitializeComponent();
        }

        /// <summary>
        /// Replaces every designer placeholder text with the localized string for its key, then
        /// locks the form until the first product load finishes.
        /// </summary>
        private void ReactivateForm_Load(object sender, EventArgs e)
        {
            //Label and Buttons
            this.Text = GetPropertyValue("TITLE_REACTIVATIONFORM");
            ActMainlbl.Text = GetPropertyValue("HEADER_REACTIVATE");
            productList_LBL.Text = GetPropertyValue("REACTIVATED_PRODUCT_LIST");
            Options_Group_Box.Text = GetPropertyValue("OPTIONS_GROUP_BOX_REACTIVATE");
            sub_header_reactivate.Text = GetPropertyValue("SUB_HEADER_REACTIVATE");
            radioOnline.Text = GetPropertyValue("radioOnline");
            radioOffline.Text = GetPropertyValue("radioOffline");
            chkboxAgree.Text = GetPropertyValue("chkboxAgree");
            Agree_Lbl.Text = GetPropertyValue("Agree_Lbl");
            btnCancel.Text = GetPropertyValue("BTN_LBL_CANCEL");
            btnHelp.Text = GetPropertyValue("BTN_LBL_HELP");
            btnReactivate.Text = GetPropertyValue("BTN_LBL_REACTIAVTE");
            selectAllChkBox.Text = GetPropertyValue("REACTIVATION_SELECTALL_CHKBOX");

            // The grid, its label and the empty-list message stay hidden until RunWorkerCompleted
            // decides which of them to show.
            productGrid.Hide();
            productList_LBL.Hide();
            NoItemLBL.Hide();

            // RunWorkerCompleted re-enables the offline option and the agreement box, but the
            // Reactivate button stays off until the user agrees and something is selected.
            btnReactivate.Enabled = false;
            radioOffline.Enabled = false;
            radioOffline.Checked = false;
            chkboxAgree.Enabled = false;
            // Select all starts checked, so the CheckUncheckAll call after the first load ticks
            // every row.
            selectAllChkBox.Checked = true;
            productGrid.RowHeadersVisible = false;
            selectAllChkBox.Hide();

            btnCancel.Select();
        }

        /// <summary>
        /// Runs on a worker thread and touches no control. It replaces productModel with a new
        /// reactivation-state Product that getAllActiveProducts fills through the ref parameter.
        /// </summary>
        private void bckProductLoading_DoWork(object sender, DoWorkEventArgs e)
        {
            CommonLibrary commonLibrary = new CommonLibrary();
            productModel = new Product(State.RA);
            commonLibrary.getAllActiveProducts(isServer, ref productModel, dialogueState, STRSTATES);
        }

        /// <summary>
        /// Runs back on the UI thread once DoWork returns, so it can safely show the loaded rows.
        /// </summary>
        private void bckProductLoading_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            // With zero rows only NoItemLBL appears, and the grid and Select all stay hidden.
            if (productModel.dt.Rows.Count > 0)
            {
                FillData(productGrid, this.productModel);
                productGrid.Show();
                productList_LBL.Show();
                // Copies the agreement state, so a reload that follows a successful reactivation
                // (agreement cleared) leaves the button off.
                btnReactivate.Enabled = chkboxAgree.Checked;
                selectAllChkBox.Show();
                // Applies the current Select all state to the fresh rows, which may be unchecked
                // if the user cleared it before the reload.
                CheckUncheckAll();
                productGrid.Columns[0].Width = 20;
                // Same UpdateGrid call the mode handlers make, so the new rows match the currently
                // chosen mode.
                this.UpdateGrid(productGrid, this.productModel, radioOffline.Checked, 5);
            }
            else
            {
                NoItemLBL.Show();
            }
            // Unlocked in both branches, even when no products were found.
            radioOffline.Enabled = true;
            chkboxAgree.Enabled = true;
            loadingLbl.Hide();
            loadingPicBox.Hide();
        }
        /// <summary>
        /// Both a non-empty selection and agreement are needed. GetAllSelected may query the web
        /// API once per checked row.
        /// </summary>
        private void productGrid_SelectionChanged(object sender, EventArgs e)
        {
            if (GetAllSelected().Count > 0 && chkboxAgree.Checked)
            {
                btnReactivate.Enabled = true;
            }
            else
            {
                btnReactivate.Enabled = false;
            }
        }

        private void btnReactivate_Click(object sender, EventArgs e)
        {

            // Every online path resets the cursor to Default before it returns.
            Cursor.Current = Cursors.WaitCursor;
            // Both stamps start at click time, and act_End is overwritten once the result is
            // known, so the logged elapsed time covers the network call.
            DateTime act_Start=DateTime.Now, act_End=DateTime.Now;

            // Taken once before branching. Being a set, an ID shown on several rows is sent only
            // once.
            HashSet<string> activationSet = GetAllSelected();
            if (radioOnline.Checked)
            {
                IWebApi webapi = new OnlineAPI();
                // Anything other than a full internet connection logs the problem, shows the
                // connection dialog with the API's last error, and returns without attempting
                // activation.
                CONNETIONSTATE netstate = NetworkConnection.CheckNetwork();
                if (netstate != CONNETIONSTATE.CONNETIONSTATE_INTERNET)
                {
                    Logger.LogInstance.WriteLog("ONLINE REACTIVATION", isServer, MethodBase.GetCurrentMethod().Name, netstate.ToString(), "", "Something wrong with internet. Please check your internet connection.");
                    TestConnectionDialog winForm = new TestConnectionDialog(dialogueState, isServer, productName, x, y, webapi.GetLastError());
                    Helper.Helper.CenterWindow(this.Handle, winForm.Handle);
                    winForm.Owner = this;
                    Cursor.Current = Cursors.Default;
                    winForm.Show();
                    return;
                }
                //Username and email id are optional for us
                string username = Properties.Settings.Default.Username != null ? Properties.Settings.Default.Username : "";
                string email = Properties.Settings.Default.EmailID != null ? Properties.Settings.Default.EmailID : "";
                List<string> li = new List<string>(activationSet);

                // Reactivation uses the State.RA mode, with the two trailing arguments left null.
                if (webapi.ActiavteProducts(isServer, li, username, email, State.RA,null,null) == APISTATUS.RETURN_SUCCESS)
                {
                    // RefreshGrid only starts the asynchronous reload; the grid is rebuilt later
                    // in RunWorkerCompleted.
                    RefreshGrid();
                    // Setting Checked fires chkboxAgree_CheckedChanged; with agreement now false
                    // it disables the button in online mode as well.
                    chkboxAgree.Checked = false;  //resetting the Checkbox
                    btnReactivate.Enabled = false; //resetting the Reactivate Button
                    Logger.LogInstance.WriteLog(State.RA.ToString(), isServer, MethodBase.GetCurrentMethod().Name, APISTATUS.RETURN_SUCCESS.ToString(), string.Join(",", li.ToArray()), "Reactivated Successfully");
                    act_End = DateTime.Now;
                    // The message box is modal, so act_End is taken before it and the logged
                    // duration does not include the time the box stays open.
                    MessageBoxEx.Show(this, GetResActivationValue("REACTIVATION_DONE_SUCCESSFULLY", string.Join(",", li.ToArray())), GetPropertyValue("REACTIVATION_TITLE"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    TimeSpan act_Duration2 = act_End - act_Start;
                    Logger.LogInstance.WriteLog(State.RA.ToString(), isServer, MethodBase.GetCurrentMethod().Name, APISTATUS.RETURN_SUCCESS.ToString(), string.Join(",", li.ToArray()), string.Format("Elapsed Time is {0} ms", act_Duration2.TotalMilliseconds));
                }
                else
                {
                    Logger.LogInstance.WriteLog(State.RA.ToString(), isServer, MethodBase.GetCurrentMethod().Name, APISTATUS.RETURN_FAILED.ToString(), string.Join(",", li.ToArray()), "Something went wrong while activating the product. Please try activating again via activation wizard.");
                    act_End = DateTime.Now;
                    // The failure dialog is modeless and owned by this form, which stays open for
                    // another try.
                    TestConnectionDialog winForm = new TestConnectionDialog(dialogueState, isServer, productName, x, y, webapi.GetLastError());
                    Helper.Helper.CenterWindow(this.Handle, winForm.Handle);
                    winForm.Owner = this;
                    winForm.Show();
                    TimeSpan act_Duration2 = act_End - act_Start;
                    Logger.LogInstance.WriteLog(State.RA.ToString(), isServer, MethodBase.GetCurrentMethod().Name, APISTATUS.RETURN_FAILED.ToString(), string.Join(",", li.ToArray()), string.Format("Elapsed Time is {0} ms", act_Duration2.TotalMilliseconds));
                }
                Cursor.Current = Cursors.Default;
            }
            else if (radioOffline.Checked)
            {
                // Hiding the form raises VisibleChanged, which starts RefreshGrid while
                // ManualActivation takes over with the selected IDs.
                this.Hide();
                ManualActivation winform = new ManualActivation(dialogueState, isServer, productName, x, y,activationSet);
                Helper.Helper.CenterWindow(this.Handle, winform.Handle);
                winform.Owner = this;    //this refers to reactivation form
                winform.Show();
            }
        }

        /// <summary>
        /// Disposing closes the form and frees its controls and designer components.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            Dispose();
        }

        /// <summary>
        /// The Click event fires after the checkbox has toggled, so CheckUncheckAll sees the new
        /// state. When agreement is unchecked, neither branch runs and the button keeps its state.
        /// </summary>
        private void selectAllChkBox_Click(object sender, EventArgs e)
        {
            CheckUncheckAll();
            if (!selectAllChkBox.Checked && chkboxAgree.Checked)//if user manually uncheck a check the select all button and had agree the text
            {
                btnReactivate.Enabled = false;
            }
            else if (selectAllChkBox.Checked && chkboxAgree.Checked)
            {
                btnReactivate.Enabled = true;
            }
        }
        /// <summary>
        /// Writes the Select all state into every row's chk cell. It does not touch the Reactivate
        /// button.
        /// </summary>
        private void CheckUncheckAll()
        {
            foreach (DataGridViewRow row in productGrid.Rows)
            {
                ((DataGridViewCheckBoxCell)row.Cells["chk"]).Value = selectAllChkBox.Checked;
            }
        }

        /// <summary>
        /// Reads the activation ID from column 4 of every row whose chk cell is true; null or false
        /// cells are skipped. Example: rows A checked, A checked, B unchecked in offline mode give
        /// {A}.
        /// </summary>
        private HashSet<string> GetAllSelected()
        {
            HashSet<string> activationIds = new HashSet<string>();
            IWebApi webapi = new OnlineAPI();
            foreach (DataGridViewRow row in productGrid.Rows)
            {
                object val = ((DataGridViewCheckBoxCell)row.Cells["chk"]).Value;
                if (val != null && (bool)val)
                {
                    // Online mode skips rows whose activation ID is already active up to this
                    // machine's limit. Offline mode takes every checked row. One web API state
                    // query is made per checked row each time this runs, and it runs on every
                    // selection change, agreement toggle and checkbox click.
                    if (radioOnline.Checked && webapi.GetActivationIDState(isServer, row.Cells[4].Value.ToString()) != APISTATUS.REACHED_TO_MACHINE_ACTIVATED_LIMIT)
                    {
                        activationIds.Add(row.Cells[4].Value.ToString());
                    }
                    if (radioOffline.Checked)
                    {
                        activationIds.Add(row.Cells[4].Value.ToString());
                    }
                }
            }
            return activationIds;
        }

        /// <summary>
        /// In offline mode, the button is enabled without the per-row selection query.
        /// </summary>
        private void chkboxAgree_CheckedChanged(object sender, EventArgs e)
        {
            if (radioOffline.Checked)
            {
                btnReactivate.Enabled = true;
            }
            else if (GetAllSelected().Count > 0 && chkboxAgree.Checked)
            {
                btnReactivate.Enabled = true;
            }
            else
            {
                btnReactivate.Enabled = false;
            }
        }

        /// <summary>
        /// Only clicks on the checkbox column count. Because the column and the grid are read-only,
        /// the click does not toggle the cell, so this handler flips it itself.
        /// </summary>
        private void productGrid_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            if (e.ColumnIndex == 0)
            {
                // Keyed by activation ID, so every row sharing an ID ends up with the same check
                // state.
                Dictionary<string, bool?> checkedById = new Dictionary<string, bool?>();
                int count = 0;
                string clickedId = null;
                bool? updatedState = null;
                foreach (DataGridViewRow row in productGrid.Rows)
                {
                    string activationId = (string)row.Cells[4].Value;
                    // Assumes every chk cell already holds a bool, which CheckUncheckAll sets
                    // after each load.
                    bool currentCBstate = (bool)((DataGridViewCheckBoxCell)row.Cells["chk"]).Value;

                    if (count == e.RowIndex)
                    {
                        // this section will get the state and the activation id for the row that was just clicked
                        updatedState = !currentCBstate;
                        clickedId = activationId;
                    }

                    // this will go through and mark all of the check boxes for each activation id that was selected
                    if (!checkedById.ContainsKey(activationId))
                    {
                        // The first row seen for an ID sets its state. Example: rows 0 A true, 1 A
                        // true, 2 B false; a click on row 1 maps A to false, so both A rows end
                        // unchecked and B stays unchecked.
                        checkedById.Add(activationId, currentCBstate);
                    }
                    count++;
                }

                // updates the state of the clicked check box
                checkedById[clickedId] = updatedState;

                // iterating through all of the products (rows) and checking/unchecking their check boxes
                foreach (DataGridViewRow row in productGrid.Rows)
                {
                    bool? idChecked = null;
                    string activationId = (string)row.Cells[4].Value;
                    checkedById.TryGetValue(activationId, out idChecked);

                    ((DataGridViewCheckBoxCell)row.Cells["chk"]).Value = idChecked.HasValue ? idChecked : false;
                    // This is evaluated on each row, but it gives the same answer every time
                    // because it depends only on checkedById and the agreement box.
                    if (checkedById.ContainsValue(true) && chkboxAgree.Checked)
                    {
                        btnReactivate.Enabled = true;
                    }
                    else
                    {
                        btnReactivate.Enabled = false;
                    }
                }

                // Compares the number of distinct selected IDs with the row count. Two rows
                // sharing a checked ID give 1 against 2, and online rows at the machine limit are
                // not counted, so either case clears Select all.
                if (GetAllSelected().Count != productGrid.Rows.Count)
                {
                    selectAllChkBox.Checked = false;
                }
                else
                {
                    selectAllChkBox.Checked = true;
                }
            }
        }

        /// <summary>
        /// Called on every visibility change and after a successful online reactivation. It locks
        /// the agreement box and shows the loading indicator; RunWorkerCompleted undoes both.
        /// </summary>
        public void RefreshGrid()
        {
            productGrid.Hide();
            productList_LBL.Hide();
            chkboxAgree.Enabled = false;
            loadingLbl.Show();
            loadingPicBox.Show();
            bckProductLoading.RunWorkerAsync();
        }

        private void PrivacyPolicy_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            // Opens the localized privacy policy address with the shell's default handler.
            System.Diagnostics.Process.Start(GetResActivationValue("PRIVACY_POLICY_URL", null));
        }

        private void btnHelp_Click(object sender, EventArgs e)
        {
            string strHelpFile = "CWLicenseMgr.chm";
            // Opens the reactivation topic of the compiled help file; F1 in ReactivateForm_KeyUp
            // opens the same topic.
            Help.ShowHelp(this, strHelpFile, HelpNavigator.TopicId, ChmHelpConstants.IDH_REACTIVATE_LICENSE);
        }

        /// <summary>
        /// CheckedChanged fires on both radios when the choice switches, so each handler acts only
        /// when its own radio becomes checked.
        /// </summary>
        private void radioOffline_CheckedChanged(object sender, EventArgs e)
        {
            if (radioOffline.Checked == true)
            {
                int rowCount = 0;
                if (productModel.dt.Rows.Count > 0)
                {
                    // UpdateGrid returns a row count. Example: 4 rows and a return of 1 pass 3 to
                    // ChangeButtonState; an empty model skips UpdateGrid and passes 0.
                    rowCount = UpdateGrid(productGrid, productModel, radioOffline.Checked, 5);
                }
                btnReactivate.Enabled = ChangeButtonState(chkboxAgree.Checked, radioOffline.Checked, (productModel.dt.Rows.Count - rowCount));
            }
        }

        private void radioOnline_CheckedChanged(object sender, EventArgs e)
        {
            if (radioOnline.Checked == true)
            {
                int rowCount = 0;
                if (productModel.dt.Rows.Count > 0)
                {
                    // Passes radioOffline.Checked, which is false here, so the grid is updated for
                    // online mode.
                    rowCount = UpdateGrid(productGrid, productModel, radioOffline.Checked, 5);
                }
                btnReactivate.Enabled = ChangeButtonState(chkboxAgree.Checked, radioOffline.Checked, (productModel.dt.Rows.Count - rowCount));
            }
        }

        /// <summary>
        /// Fires both when the form is shown and when it is hidden, and each time starts a reload.
        /// </summary>
        private void ReactivateForm_VisibleChanged(object sender, EventArgs e)
        {
            RefreshGrid();
        }

        private void productGrid_ColumnAdded(object sender, DataGridViewColumnEventArgs e)
        {
            // Every column, including those that FillData adds, is made unsortable, so header
            // clicks cannot reorder rows.
            productGrid.Columns[e.Column.Index].SortMode = DataGridViewColumnSortMode.NotSortable;
        }

        private void ReactivateForm_KeyUp(object sender, KeyEventArgs e)
        {
            // Handles only F1; other keys pass through unchanged.
            if (e.KeyCode == Keys.F1)
            {
                string strHelpFile = "CWLicenseMgr.chm";
                Help.ShowHelp(this, strHelpFile, HelpNavigator.TopicId, ChmHelpConstants.IDH_REACTIVATE_LICENSE);
            }
        }
    }
}
