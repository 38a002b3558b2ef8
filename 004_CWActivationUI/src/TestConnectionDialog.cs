using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using CWActivationUI.Helper;
using CWWebAPI;
using CWWebAPI.FLexNetLib;
using CWWebAPI.Model;

namespace CWActivationUI
{
    /// <summary>
    /// Shows why an online call failed and runs the connection checks: LAN, Internet and the
    /// licence server, in the rows of GetInitialErrorModel.
    /// </summary>
    public partial class TestConnectionDialog : ParentForm
    {
        private const int LicenseServerRow = 2;
        private List<Troubleshoot> errorModel;

        public TestConnectionDialog(State state, bool isServer, string productName, int x, int y, ErrorObject error) : base(state, isServer, productName, x, y)
        {
            InitializeComponent();
            Helper.Helper.SetDialogPosition(x, y, this);
            this.Text = GetPropertyValue("TITLE_TROURBLESHOOTING");
            MainLbl.Text = GetPropertyValue("TITLE_TROURBLESHOOTING");
            SubHeaderLbl.Text = GetPropertyValue("HEADING_TROURBLESHOOTING");
            colChecks.HeaderText = GetPropertyValue("TITLE_TROURBLESHOOTING");
            colStatus.HeaderText = GetPropertyValue("TEST_CONNECTION_LBL_STATUS");
            btnTestConnection.Text = GetPropertyValue("BTN_TEST_CONNECTION");
            btnClose.Text = GetPropertyValue("BTN_LBL_CLOSE");

            // A code the ErrorCode resources hold is shown with its text; any other (-1: no call
            // has failed) with the message it came with, and no message hides the error.
            string code = error.ErrorCode.ToString();
            string message = Properties.ErrorCode.ResourceManager.GetObject(code) != null ? GetErrorCodeValue(code) : error.ErrorMessage;
            errorLbl.Text = GetPropertyValue("TEST_CONNECTION_LBL_ERROR") + code;
            errorMsgLbl.Text = message;
            if (string.IsNullOrEmpty(message))
            {
                errorPicBox.Hide();
                errorLbl.Hide();
                errorMsgLbl.Hide();
            }
            btnClose.Select();
            // A read-only list: a selected row looks like the others.
            troubleshootGrid.DefaultCellStyle.SelectionBackColor = troubleshootGrid.DefaultCellStyle.BackColor;
            troubleshootGrid.DefaultCellStyle.SelectionForeColor = troubleshootGrid.DefaultCellStyle.ForeColor;
        }

        private void TestConnectionDialog_Load(object sender, EventArgs e)
        {
            RunChecks();
        }

        private void btnTestConnection_Click(object sender, EventArgs e)
        {
            RunChecks();
        }

        /// <summary>
        /// Starts again from the initial rows and runs the checks in the background; the button
        /// stays disabled until they end.
        /// </summary>
        private void RunChecks()
        {
            btnTestConnection.Enabled = false;
            errorModel = GetInitialErrorModel();
            ShowErrorModel();
            backgroundWorker1.RunWorkerAsync();
        }

        private void backgroundWorker1_DoWork(object sender, DoWorkEventArgs e)
        {
            // Runs off the UI thread: it only sets the rows' states and reports each step.
            CONNETIONSTATE network = NetworkConnection.CheckNetwork();
            SetResult(0, network != CONNETIONSTATE.NOT_CONNECTED);
            SetResult(1, network == CONNETIONSTATE.CONNETIONSTATE_INTERNET);
            IWebApi lib = new OnlineAPI();
            bool serverAnswers = lib.TestLicenseServer(isServer) == APISTATUS.SUCCESS;
            if (!serverAnswers)
                Logger.LogInstance.WriteLog("TEST CONNECTION", isServer, "backgroundWorker1_DoWork", APISTATUS.WEB_ERROR.ToString(), "", lib.GetLastError().ErrorMessage);
            SetResult(LicenseServerRow, serverAnswers);
        }

        /// <summary>
        /// Gives the row its result and starts the next one.
        /// </summary>
        private void SetResult(int row, bool passed)
        {
            errorModel[row].State = passed ? TROUBLESHOOTSTATES.SUCCESS : TROUBLESHOOTSTATES.FAILURE;
            if (row + 1 < errorModel.Count)
                errorModel[row + 1].State = TROUBLESHOOTSTATES.WORKING;
            backgroundWorker1.ReportProgress(row);
        }

        private void backgroundWorker1_ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            ShowErrorModel();
        }

        private void backgroundWorker1_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            ShowErrorModel();
            btnTestConnection.Enabled = true;
        }

        private void ShowErrorModel()
        {
            troubleshootGrid.Rows.Clear();
            for (int row = 0; row < errorModel.Count; row++)
            {
                troubleshootGrid.Rows.Add(StateImage(errorModel[row].State), errorModel[row].Checks, StatusText(row, errorModel[row].State));
            }
        }

        private Image StateImage(TROUBLESHOOTSTATES state)
        {
            switch (state)
            {
                case TROUBLESHOOTSTATES.WORKING: return Properties.Resources.MCSlider_loader;
                case TROUBLESHOOTSTATES.SUCCESS: return Properties.Resources.success;
                case TROUBLESHOOTSTATES.FAILURE: return Properties.Resources.failed;
                default: return Properties.Resources.none;
            }
        }

        private string StatusText(int row, TROUBLESHOOTSTATES state)
        {
            switch (state)
            {
                case TROUBLESHOOTSTATES.WORKING: return GetPropertyValue("TEST_CONNECTION_LBL_WAIT");
                case TROUBLESHOOTSTATES.SUCCESS: return GetPropertyValue("DIAGNOSIS_SUCCESS");
                case TROUBLESHOOTSTATES.FAILURE: return GetPropertyValue(row == LicenseServerRow ? "DIAGNOSIS_LICENSE_SERVER_MSG" : "LBL_FAILURE");
                default: return GetPropertyValue("DIAGNOSIS_WAIT");
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
