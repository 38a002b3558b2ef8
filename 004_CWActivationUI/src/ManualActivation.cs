/*
 * Runs the manual, file-based licence exchange for an activation, deactivation or reactivation, as
 * chosen by the State passed in. The user's name and email and the given activation IDs go to
 * CommonLibrary, which writes a request file. Its path is then offered as a link that copies it
 * and opens its folder. Later the user picks a response file, which CommonLibrary processes; on
 * success the registry is updated and the licence list dialog opens. resposeFilePath and
 * reqFilePath carry paths from the file picker and the request step to the response and link
 * handlers.
 */
using CWActivationUI.Helper;
using CWActivationUI.Properties;
using CWWebAPI;
using CWWebAPI.Model;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace CWActivationUI
{
    /// <summary>
    /// dialogueState, isServer, productName, x and y are used here but are not declared in this
    /// class; the constructor sets the first three again after the base call.
    /// </summary>
    public class ManualActivation : ParentForm
    {
        /// <summary>
        /// Set only by btnOpen_Click and passed to CommonLibrary by ProcessResponse; it stays null
        /// until a file is accepted, and Activate stays disabled until then.
        /// </summary>
        string resposeFilePath;
        /// <summary>
        /// Holds the path of the newest request file created by this dialog; only a successful
        /// request sets it.
        /// </summary>
        private string reqFilePath { get; set; }
        /// <summary>
        /// These IDs are shown in the list and sent with every request, whichever state is active.
        /// </summary>
        private HashSet<string> actIdsHashSet = new HashSet<string>();
        #region ctor
        public ManualActivation(State s, bool IsServer, string ProductName, int x, int y, HashSet<string> actIdsHashSet = null) : base(s, IsServer, ProductName, x, y)
        {
            InitializeComponent();
            dialogueState = s;
            isServer = IsServer;
            productName = ProductName;
            // A null argument becomes an empty set, so Load and the request methods can enumerate
            // it without checks.
            this.actIdsHashSet = actIdsHashSet ?? new HashSet<string>();
        }

        #endregion
        #region events
        private void ManualActivation_Load(object sender, EventArgs e)
        {
            CommonLibrary library = new CommonLibrary();
            try
            {
                openFileDialog1.Filter = "CAMWorks Response Files(*.cwlic) | *.cwlic| CAMWorks Response XML (*.xml)|*.xml";

            }
            catch
            {
                openFileDialog1.Filter = "CAMWorks Response Files(*.cwlic) | *.cwlic| CAMWorks Response XML (*.xml)|*.xml";

            }
            FormBorderStyle = FormBorderStyle.FixedDialog;
            // Save starts disabled and is enabled only when at least one activation ID was given,
            // because every request is built from these IDs; an empty set leaves it disabled.
            btnSave.Enabled = false;
            actIdsHashSet.ToList().ForEach(actID => actListBox.Items.Add(actID));
            if (actIdsHashSet.Count > 0)
            {
                btnSave.Enabled = true;
            }
            // Name and email are prefilled from the user settings that btnSave_Click writes, so
            // the values entered last time reappear.
            txtUsername.Text = Settings.Default.Username;
            txtEmailID.Text = Settings.Default.EmailID;
            // Activate stays disabled until btnOpen_Click accepts a response file.
            btnActivate.Enabled = false;

            // Title and main button caption come from localized strings keyed by state; any other
            // state keeps the designer texts.
            switch (dialogueState)
            {
                case State.ACTIVATION: this.Text = GetPropertyValue("TITLE_ACTIVATIONFORM");
                    btnActivate.Text = GetPropertyValue("BTN_LBL_ACTIAVTE");
                    break;
                case State.DEACTIVATION: this.Text = GetPropertyValue("TITLE_DEACTIVATIONFORM");
                    btnActivate.Text = GetPropertyValue("BTN_LBL_DEACTIVATE");
                    break;
                case State.REACTIVATION: this.Text = GetPropertyValue("TITLE_REACTIVATIONFORM");
                    btnActivate.Text = GetPropertyValue("BTN_LBL_REACTIAVTE");
                    break;
            }
            ManualStep1.Text = GetPropertyValue("LBL_MANUAL_DIALOG_STEP1");
            ManualStep2.Text = GetPropertyValue("LBL_MANUAL_DIALOG_STEP2");
            ManualStep3.Text = GetPropertyValue("LBL_MANUAL_DIALOG_STEP3");
            ManualStep4.Text = GetPropertyValue("LBL_MANUAL_DIALOG_STEP4");
            ManualUsername.Text = GetPropertyValue("LBL_MANUAL_DIALOG_USERNAME");
            ManualEmail.Text = GetPropertyValue("LBL_MANUAL_DIALOG_EMAIL");
            CamworksEmail.Text = GetPropertyValue("LBL_SYVALIA_EMAIL");
            btnHelp.Text = GetPropertyValue("BTN_LBL_ABOUT");
            btnOpen.Text = GetPropertyValue("BTN_LBL_OPEN");
            btnSave.Text = GetPropertyValue("BTN_LBL_SAVE");
            btnCancel.Text = GetPropertyValue("BTN_LBL_CLOSE");
            // SelectionMode.None makes the ID list display-only.
            actListBox.SelectionMode = SelectionMode.None;
            btnHelp.Text = GetPropertyValue("BTN_LBL_HELP");
            lblNotes.Text = GetPropertyValue("LBL_MANUAL_DIALOG_NOTE");
            lblOr.Text = GetPropertyValue("OR");
            lblPortal.Text = GetPropertyValue("LBLPORTAL");
            lblLoginReq.Text = GetPropertyValue("LBLLOGINREQ");
            linkLblPortal.Text = GetPropertyValue("LINKLBLPORTAL");
        }

        private void HideControls()
        {
            btnSave.Hide();
            ManualStep1.Hide();
            ManualStep2.Hide();
            ManualStep3.Hide();
            ManualUsername.Hide();
            ManualEmail.Hide();
            CamworksEmail.Hide();
            txtEmailID.Hide();
            txtUsername.Hide();
        }

        /// <summary>
        /// Only an OK result changes anything; cancelling the picker keeps any earlier path and
        /// button state.
        /// </summary>
        private void btnOpen_Click(object sender, EventArgs e)
        {
            if (openFileDialog1.ShowDialog() == DialogResult.OK)
            {
                resposeFilePath = openFileDialog1.FileName;
                // The comparison is exact and case-sensitive, so "x.LIC" keeps the current
                // captions; every accepted file, whatever its extension, still enables Activate.
                if (Path.GetExtension(resposeFilePath) == ".lic")
                {
                    btnActivate.Text = GetPropertyValue("BTN_SAVE_CLOSE");
                    btnCancel.Text = GetPropertyValue("BTN_LBL_CANCEL");

                }
                btnActivate.Enabled = true;
                // SafeFileName is the name without its folder, appended to a localized prefix.
                lblSelectedResponseFile.Text = GetResActivationValue("FILENAME", null) + openFileDialog1.SafeFileName;
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            // The owner form is shown again before this dialog is disposed, so the user returns to
            // the previous window; started alone, it has none.
            Owner?.Show();
            Dispose();
        }

        /// <summary>
        /// Saves name and email, asks for confirmation where the state needs it, validates, then
        /// creates the request for the current state. The settings are written before validation,
        /// so empty values are stored as well.
        /// </summary>
        private void btnSave_Click(object sender, EventArgs e)
        {
            btnSave.Enabled = false;
            Settings.Default.Username = txtUsername.Text;
            Settings.Default.EmailID = txtEmailID.Text;
            Settings.Default.Save();
            Settings.Default.Upgrade();
            Settings.Default.Reload();
            Cursor = Cursors.WaitCursor;
            bool isApproved = true;
            // Deactivation asks for confirmation before validation, while reactivation asks later,
            // inside its case, after validation has passed.
            if (dialogueState == State.DEACTIVATION)
            {
                DialogResult deactDialogResult = MessageBoxEx.Show(this, GetPropertyValue("IDS_CW_LIC_MGR_MSG_TS_DEACTIVATE_CONFIRM"), GetPropertyValue("LBL_CAPTION_SURE"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question);
                isApproved = deactDialogResult == DialogResult.OK ? true : false;
            }
            // A refused confirmation or a failed validation skips the request, but Save and the
            // cursor are still restored below.
            if (isApproved && FormValidation())
            {
                CommonLibrary library = new CommonLibrary();
                switch (dialogueState)
                {
                    case State.ACTIVATION:
                        CreateActivatioRequest(library);
                        break;
                    case State.DEACTIVATION:
                        // The request method shows its own success or failure message, and the
                        // owner's grid is refreshed in either case.
                        CreateDeactivatioRequest(library);
                        (Owner as DeactivationForm).RefreshGrid();
                        break;
                    case State.REACTIVATION:
                        {
                            DialogResult dialogResult = MessageBoxEx.Show(this, GetPropertyValue("IDS_CW_LIC_MGR_MSG_TS_REACTIVATE_CONFIRM"), GetPropertyValue("LBL_CAPTION_SURE"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question);
                            isApproved = dialogResult == DialogResult.OK ? true : false;
                            if (isApproved)
                            {
                                // The owner's grid is refreshed after the request step, whether it
                                // succeeded or failed.
                                CreateReactivatioRequest(library);
                                (Owner as ReactivateForm).RefreshGrid();
                            }
                            break;
                        }
                }
            }
            btnSave.Enabled = true;
            Cursor = Cursors.Default;
        }

        /// <summary>
        /// The wait cursor covers the whole response processing, including the modal licence
        /// dialog. Then a modal dialog closes with Cancel; one started alone stays open.
        /// </summary>
        private void btnActivate_Click(object sender, EventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            ProcessResponse();
            Cursor = Cursors.Default;
            DialogResult = DialogResult.Cancel;
        }


        /// <summary>
        /// Only Item1 of the library result decides success; the int in Item2 is not used here. On
        /// success the registry is updated before the licence dialog opens. That dialog is modal,
        /// so this method returns only after it closes.
        /// </summary>
        private void ProcessResponse()
        {
            CommonLibrary library = new CommonLibrary();
            Tuple<APISTATUS, int> procresponse = library.ProcessResponse(isServer, resposeFilePath, productName);
            if (procresponse.Item1 == APISTATUS.SUCCESS)
            {
                Logger.LogInstance.WriteLog("MANUAL ACTIVATION/DEACTIVATION/REACTIVATION", isServer, "ProcessResponse", APISTATUS.SUCCESS.ToString(), "", "Processed manual response file successfully");
                RegistryUpdate regUpdate = new RegistryUpdate();
                regUpdate.UpdateRegistry(isServer, productName);
                ShowLicensesDialog showLicesnseDlg = new ShowLicensesDialog(dialogueState, isServer, productName, x, y);
                // Reading Handle on the new dialog creates its window, so both windows exist when
                // CenterWindow runs, before ShowDialog.
                Helper.Helper.CenterWindow(Handle, showLicesnseDlg.Handle);
                showLicesnseDlg.Owner = this;
                showLicesnseDlg.ShowDialog();
            }
            else
            {
                Logger.LogInstance.WriteLog("MANUAL ACTIVATION/DEACTIVATION/REACTIVATION", isServer, "ProcessResponse", APISTATUS.ERROR.ToString(), "", "Response may be corrupt or invalid, Please check with issuer.");
                MessageBoxEx.Show(this, Resources.IDS_CW_LIC_RESPONSE_CORRUPT_INVALID, GetPropertyValue("ERROR_DIALOG_CAPTION"), MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }
        #endregion events

        #region helpers/validation
        /// <summary>
        /// Both fields must be non-empty; whitespace-only text passes because IsNullOrEmpty does
        /// not trim. The error message is shown here and false is returned, so callers add no
        /// message of their own.
        /// </summary>
        private bool FormValidation()
        {
            if (string.IsNullOrEmpty(txtUsername.Text) || string.IsNullOrEmpty(txtEmailID.Text))
            {
                MessageBoxEx.Show(this, GetPropertyValue("ERRMSG_ENTER_USER_NAME"),
                    GetPropertyValue("ERROR_DIALOG_CAPTION"), MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            else
            {
                return true;
            }
            return false;
        }
        /// <summary>
        /// The three Create*Request methods share one pattern. The library returns the request file
        /// path in Item1 and a code in Item2, and only a non-null path with code 0 counts as
        /// success. Any other pair is reported with the code as text; for example (null, 5) logs
        /// "Error Code : 5".
        /// </summary>
        private void CreateReactivatioRequest(CommonLibrary lib)
        {
            Tuple<string, int> reqCreateResult = lib.ManualReactivation(isServer, actIdsHashSet.ToList(), txtUsername.Text, txtEmailID.Text);
            if (reqCreateResult.Item1 != null && reqCreateResult.Item2 == 0)
            {
                HandleSuccessReqMessage(reqCreateResult.Item1, "REACTIVATION REQUEST CREATED SUCESSFULLY", "CreateReactivatioRequest");
            }
            else
            {
                HandleFailureReqMessage(reqCreateResult.Item2.ToString(), "Manual Reactivation Request", "CreateReactivatioRequest");
            }
        }
        /// <summary>
        /// Same pattern as the reactivation request, using the composite deactivation call.
        /// </summary>
        private void CreateDeactivatioRequest(CommonLibrary lib)
        {
            Tuple<string, int> reqCreateResult = lib.ManualCompositeDeactivation(isServer, actIdsHashSet.ToList(), txtUsername.Text, txtEmailID.Text);
            if (reqCreateResult.Item1 != null && reqCreateResult.Item2 == 0)
            {
                HandleSuccessReqMessage(reqCreateResult.Item1, "DEACTIVATION REQUEST CREATED SUCESSFULLY", "CreateDeactivatioRequest");
            }
            else
            {
                HandleFailureReqMessage(reqCreateResult.Item2.ToString(), "Manual Deactivation Request", "CreateDeactivatioRequest");
            }

        }
        /// <summary>
        /// Same pattern again, using the composite activation call.
        /// </summary>
        private void CreateActivatioRequest(CommonLibrary lib)
        {
            Tuple<string, int> reqCreateResult = lib.ManualCompositeActivation(isServer, actIdsHashSet.ToList(), txtUsername.Text, txtEmailID.Text);
            if (reqCreateResult.Item1 != null && reqCreateResult.Item2 == 0)
            {
                HandleSuccessReqMessage(reqCreateResult.Item1, "ACTIVATION REQUEST CREATED SUCESSFULLY", "CreateActivatioRequest");
            }
            else
            {
                HandleFailureReqMessage(reqCreateResult.Item2.ToString(), "Manual Activation Request", "CreateActivatioRequest");
            }
        }

        /// <summary>
        /// IDs are joined with a trailing semicolon, in the set's enumeration order; for example
        /// {A, B} gives "A;B;". The path is stored last, so the copy link always points at the
        /// newest request.
        /// </summary>
        private void HandleSuccessReqMessage(string path, string loggerLabel, string loggerFunc)
        {
            string concatId = "";
            actIdsHashSet.ToList().ForEach(id => { concatId = concatId + id + ";"; });
            MessageBoxEx.Show(this, GetPropertyValue("REQUEST_CREATED_SUCESSFULLY") + path, GetPropertyValue("LBL_SUCCESS"), MessageBoxButtons.OK, MessageBoxIcon.Information);
            Logger.LogInstance.WriteLog(loggerLabel, isServer, loggerFunc, path, concatId, "Request file created successfully.");
            lblRequestFilePath.Text = Resources.COPY;
            reqFilePath = path;
        }

        /// <summary>
        /// The same invalid-response text is shown for every failure code; the code itself goes
        /// only to the log.
        /// </summary>
        private void HandleFailureReqMessage(string code, string loggerLabel, string loggerFunc)
        {
            string concatId = "";
            actIdsHashSet.ToList().ForEach(id => { concatId = concatId + id + ";"; });
            MessageBoxEx.Show(this, Resources.IDS_CW_LIC_RESPONSE_CORRUPT_INVALID, GetPropertyValue("LBL_FAILURE"), MessageBoxButtons.OK, MessageBoxIcon.Error);
            Logger.LogInstance.WriteLog(loggerLabel, isServer, loggerFunc, "Error Details: " + Resources.IDS_CW_LIC_RESPONSE_CORRUPT_INVALID, concatId, "Error Code : " + code);

        }

        /// <summary>
        /// reqFilePath is set only by HandleSuccessReqMessage, and Clipboard.SetText throws on null
        /// or empty text, so this link relies on a request having been created first. The path is
        /// copied in every case, but Explorer opens the folder only if the file still exists.
        /// </summary>
        private void lblRequestFilePath_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            Clipboard.SetText(reqFilePath);
            if (File.Exists(reqFilePath))
            {
                Process.Start("explorer.exe", Path.GetDirectoryName(reqFilePath));
            }
            lblRequestFilePath.LinkVisited = true;
        }

        private void btnHelp_Click(object sender, EventArgs e)
        {

            // A state outside the three cases leaves the topic ID empty.
            string topicID = "";
            switch (dialogueState)
            {
                case State.ACTIVATION: topicID = ChmHelpConstants.IDH_PRODUCT_ACTIVATION_MANUAL;
                    break;
                case State.DEACTIVATION: topicID = ChmHelpConstants.IDH_PRODUCT_DEACTIVATION_MANUAL;
                    break;
                case State.REACTIVATION: topicID = ChmHelpConstants.IDH_PRODUCT_REACTIVATION_MANUAL;
                    break;
            }
            string CHMFilePath = "CWLicenseMgr.chm";

            Help.ShowHelp(this, CHMFilePath, HelpNavigator.TopicId, topicID);
        }

        /// <summary>
        /// Closing by any route shows the owner again, as btnCancel_Click does; with no owner, only
        /// the dispose runs.
        /// </summary>
        private void ManualActivation_FormClosed(object sender, FormClosedEventArgs e)
        {
            if (Owner != null)
            {
                Owner.Show();
            }
            Dispose();
        }

        private void linkLblPortal_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            // environment starts as true, so if GetEnvironment leaves it unchanged the first
            // portal page opens; a false value opens the second.
            bool environment = true;
            OnlineAPI.GetEnvironment(ref environment);
            if (environment)
            {
                Process.Start("https://licensing-portal.example/flexnet/operationsportal/manualActivation_VIEW.do");
            }
            else
            {
                Process.Start("https://licensing-portal-uat.example/flexnet/operationsportal/manualActivation_VIEW.do");
            }
        }
        /// <summary>
        /// F1 repeats btnHelp_Click's topic choice, so both switches must change together when
        /// states are added.
        /// </summary>
        private void ManualActivation_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                string topicID = "";
                switch (dialogueState)
                {
                    case State.ACTIVATION:
                        topicID = ChmHelpConstants.IDH_PRODUCT_ACTIVATION_MANUAL;
                        break;
                    case State.DEACTIVATION:
                        topicID = ChmHelpConstants.IDH_PRODUCT_DEACTIVATION_MANUAL;
                        break;
                    case State.REACTIVATION:
                        topicID = ChmHelpConstants.IDH_PRODUCT_REACTIVATION_MANUAL;
                        break;
                }
                string CHMFilePath = "CWLicenseMgr.chm";
                Help.ShowHelp(this, CHMFilePath, HelpNavigator.TopicId, topicID);
            }
        }
        #endregion
        #region ui
        /// <summary>
        /// Disposes the designer's component container before the base form.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the controls and applies layout and text from the form's resources; Load later
        /// overwrites most captions and the file filter.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ManualActivation));
            this.ManualStep2 = new System.Windows.Forms.Label();
            this.ManualUsername = new System.Windows.Forms.Label();
            this.ManualEmail = new System.Windows.Forms.Label();
            this.txtUsername = new System.Windows.Forms.TextBox();
            this.txtEmailID = new System.Windows.Forms.TextBox();
            this.btnSave = new System.Windows.Forms.Button();
            this.ManualStep3 = new System.Windows.Forms.Label();
            this.ManualStep4 = new System.Windows.Forms.Label();
            this.openFileDialog1 = new System.Windows.Forms.OpenFileDialog();
            this.btnOpen = new System.Windows.Forms.Button();
            this.splitter2 = new System.Windows.Forms.Splitter();
            this.btnHelp = new System.Windows.Forms.Button();
            this.btnActivate = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.ManualStep1 = new System.Windows.Forms.Label();
            this.CamworksEmail = new System.Windows.Forms.TextBox();
            this.actListBox = new System.Windows.Forms.ListBox();
            this.lblNotes = new System.Windows.Forms.Label();
            this.lblSelectedResponseFile = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.lblOr = new System.Windows.Forms.Label();
            this.lblPortal = new System.Windows.Forms.Label();
            this.lblLoginReq = new System.Windows.Forms.Label();
            this.linkLblPortal = new System.Windows.Forms.LinkLabel();
            this.lblRequestFilePath = new System.Windows.Forms.LinkLabel();
            this.SuspendLayout();
            // 
            // ManualStep2
            // 
            resources.ApplyResources(this.ManualStep2, "ManualStep2");
            this.ManualStep2.Name = "ManualStep2";
            // 
            // ManualUsername
            // 
            resources.ApplyResources(this.ManualUsername, "ManualUsername");
            this.ManualUsername.Name = "ManualUsername";
            // 
            // ManualEmail
            // 
            resources.ApplyResources(this.ManualEmail, "ManualEmail");
            this.ManualEmail.Name = "ManualEmail";
            // 
            // txtUsername
            // 
            resources.ApplyResources(this.txtUsername, "txtUsername");
            this.txtUsername.Name = "txtUsername";
            // 
            // txtEmailID
            // 
            resources.ApplyResources(this.txtEmailID, "txtEmailID");
            this.txtEmailID.Name = "txtEmailID";
            // 
            // btnSave
            // 
            resources.ApplyResources(this.btnSave, "btnSave");
            this.btnSave.Name = "btnSave";
            this.btnSave.UseVisualStyleBackColor = true;
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            // 
            // ManualStep3
            // 
            resources.ApplyResources(this.ManualStep3, "ManualStep3");
            this.ManualStep3.Name = "ManualStep3";
            // 
            // ManualStep4
            // 
            resources.ApplyResources(this.ManualStep4, "ManualStep4");
            this.ManualStep4.Name = "ManualStep4";
            // 
            // openFileDialog1
            // 
            this.openFileDialog1.DefaultExt = "camworks";
            resources.ApplyResources(this.openFileDialog1, "openFileDialog1");
            this.openFileDialog1.FilterIndex = 2;
            this.openFileDialog1.RestoreDirectory = true;
            // 
            // btnOpen
            // 
            resources.ApplyResources(this.btnOpen, "btnOpen");
            this.btnOpen.Name = "btnOpen";
            this.btnOpen.UseVisualStyleBackColor = true;
            this.btnOpen.Click += new System.EventHandler(this.btnOpen_Click);
            // 
            // splitter2
            // 
            this.splitter2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.splitter2.Cursor = System.Windows.Forms.Cursors.Default;
            resources.ApplyResources(this.splitter2, "splitter2");
            this.splitter2.Name = "splitter2";
            this.splitter2.TabStop = false;
            // 
            // btnHelp
            // 
            this.btnHelp.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            resources.ApplyResources(this.btnHelp, "btnHelp");
            this.btnHelp.Name = "btnHelp";
            this.btnHelp.UseVisualStyleBackColor = true;
            this.btnHelp.Click += new System.EventHandler(this.btnHelp_Click);
            // 
            // btnActivate
            // 
            resources.ApplyResources(this.btnActivate, "btnActivate");
            this.btnActivate.Name = "btnActivate";
            this.btnActivate.UseVisualStyleBackColor = true;
            this.btnActivate.Click += new System.EventHandler(this.btnActivate_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            resources.ApplyResources(this.btnCancel, "btnCancel");
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // ManualStep1
            // 
            resources.ApplyResources(this.ManualStep1, "ManualStep1");
            this.ManualStep1.Name = "ManualStep1";
            // 
            // CamworksEmail
            // 
            this.CamworksEmail.BorderStyle = System.Windows.Forms.BorderStyle.None;
            resources.ApplyResources(this.CamworksEmail, "CamworksEmail");
            this.CamworksEmail.Name = "CamworksEmail";
            this.CamworksEmail.ReadOnly = true;
            this.CamworksEmail.TabStop = false;
            // 
            // actListBox
            // 
            this.actListBox.FormattingEnabled = true;
            resources.ApplyResources(this.actListBox, "actListBox");
            this.actListBox.Name = "actListBox";
            this.actListBox.TabStop = false;
            // 
            // lblNotes
            // 
            resources.ApplyResources(this.lblNotes, "lblNotes");
            this.lblNotes.Name = "lblNotes";
            // 
            // lblSelectedResponseFile
            // 
            this.lblSelectedResponseFile.BorderStyle = System.Windows.Forms.BorderStyle.None;
            resources.ApplyResources(this.lblSelectedResponseFile, "lblSelectedResponseFile");
            this.lblSelectedResponseFile.ForeColor = System.Drawing.Color.Maroon;
            this.lblSelectedResponseFile.Name = "lblSelectedResponseFile";
            this.lblSelectedResponseFile.ReadOnly = true;
            this.lblSelectedResponseFile.TabStop = false;
            // 
            // label1
            // 
            resources.ApplyResources(this.label1, "label1");
            this.label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.label1.Name = "label1";
            // 
            // lblOr
            // 
            resources.ApplyResources(this.lblOr, "lblOr");
            this.lblOr.Name = "lblOr";
            // 
            // lblPortal
            // 
            resources.ApplyResources(this.lblPortal, "lblPortal");
            this.lblPortal.Name = "lblPortal";
            // 
            // lblLoginReq
            // 
            resources.ApplyResources(this.lblLoginReq, "lblLoginReq");
            this.lblLoginReq.Name = "lblLoginReq";
            // 
            // linkLblPortal
            // 
            resources.ApplyResources(this.linkLblPortal, "linkLblPortal");
            this.linkLblPortal.Name = "linkLblPortal";
            this.linkLblPortal.TabStop = true;
            this.linkLblPortal.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.linkLblPortal_LinkClicked);
            // 
            // lblRequestFilePath
            // 
            resources.ApplyResources(this.lblRequestFilePath, "lblRequestFilePath");
            this.lblRequestFilePath.Name = "lblRequestFilePath";
            this.lblRequestFilePath.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.lblRequestFilePath_LinkClicked);
            // 
            // ManualActivation
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.ManualEmail);
            this.Controls.Add(this.ManualUsername);
            this.Controls.Add(this.lblRequestFilePath);
            this.Controls.Add(this.linkLblPortal);
            this.Controls.Add(this.lblLoginReq);
            this.Controls.Add(this.lblPortal);
            this.Controls.Add(this.lblOr);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.lblSelectedResponseFile);
            this.Controls.Add(this.lblNotes);
            this.Controls.Add(this.actListBox);
            this.Controls.Add(this.CamworksEmail);
            this.Controls.Add(this.ManualStep1);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnActivate);
            this.Controls.Add(this.btnHelp);
            this.Controls.Add(this.splitter2);
            this.Controls.Add(this.btnOpen);
            this.Controls.Add(this.ManualStep4);
            this.Controls.Add(this.ManualStep3);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.txtEmailID);
            this.Controls.Add(this.txtUsername);
            this.Controls.Add(this.ManualStep2);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "ManualActivation";
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.ManualActivation_FormClosed);
            this.Load += new System.EventHandler(this.ManualActivation_Load);
            this.KeyUp += new System.Windows.Forms.KeyEventHandler(this.ManualActivation_KeyUp);
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion ui

        private System.ComponentModel.IContainer components;
        private Label ManualEmail;
        private TextBox txtUsername;
        private TextBox txtEmailID;
        private Button btnSave;
        private Label ManualStep3;

        private Label ManualUsername;
        private Label ManualStep4;
        /// <summary>
        /// FilterIndex is 1-based, so the value 2 set in InitializeComponent preselects the second
        /// pair, the XML one, of the filter that Load sets.
        /// </summary>
        private OpenFileDialog openFileDialog1;
        private Button btnOpen;
        private Splitter splitter2;
        private Button btnHelp;
        private Button btnActivate;
        private Button btnCancel;
        private Label ManualStep1;
        private Label ManualStep2;
        private TextBox CamworksEmail;

        /// <summary>
        /// Filled once in Load from the activation IDs and never edited.
        /// </summary>
        private ListBox actListBox;
        private Label lblNotes;
        /// <summary>
        /// A read-only, borderless TextBox shows the chosen response file name, which lets the name
        /// be selected.
        /// </summary>
        private TextBox lblSelectedResponseFile;
        private Label label1;
        private Label lblOr;
        private Label lblPortal;
        private Label lblLoginReq;
        private LinkLabel linkLblPortal;
        /// <summary>
        /// Its text changes to the copy caption after a successful request; clicking it runs
        /// lblRequestFilePath_LinkClicked.
        /// </summary>
        private LinkLabel lblRequestFilePath;
    }
}
