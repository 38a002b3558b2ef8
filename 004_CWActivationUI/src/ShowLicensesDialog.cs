using System;
using System.ComponentModel;
using System.Windows.Forms;
using CWActivationUI.Helper;
using CWWebAPI;
using CWWebAPI.Model;

namespace CWActivationUI
{
    /// <summary>
    /// Lists the licences this machine holds. Opened on its own (isStandalone) or after a manual
    /// response was applied, when it also says the products were activated.
    /// </summary>
    public partial class ShowLicensesDialog : ParentForm
    {
        public ShowLicensesDialog(State state, bool isServer, string productName, int x, int y, bool isStandalone = false) : base(state, isServer, productName, x, y)
        {
            InitializeComponent();
            Helper.Helper.SetDialogPosition(x, y, this);
            productGrid.RowHeadersVisible = false;
            this.Text = GetPropertyValue("TITLE_SHOWLICENSESFORM");
            MainLbl.Text = GetPropertyValue("LBL_SHOW_DALOG_ACTIVATED_PRODUCTS");
            successLbl.Text = GetPropertyValue("LBL_SHOW_DIALOG_SUCCESS_MSG");
            successLbl.Visible = !isStandalone;
            productList_LBL.Text = GetPropertyValue("PRODUCTLIST_LBL");
            btnClose.Text = GetPropertyValue("BTN_LBL_CLOSE");
            btnHelp.Text = GetPropertyValue("BTN_LBL_HELP");
            productGrid.Hide();
            productList_LBL.Hide();
            NoItemLBL.Hide();
            btnClose.Select();
            // A read-only list: a selected row looks like the others.
            productGrid.DefaultCellStyle.SelectionBackColor = productGrid.DefaultCellStyle.BackColor;
            productGrid.DefaultCellStyle.SelectionForeColor = productGrid.DefaultCellStyle.ForeColor;
        }

        private void ShowLicensesDialog_Load(object sender, EventArgs e)
        {
            backgroundWorker1.RunWorkerAsync();
        }

        private void backgroundWorker1_DoWork(object sender, DoWorkEventArgs e)
        {
            // Runs off the UI thread and fills productModel by ref; it must not touch any control.
            new CommonLibrary().getAllActiveProducts(isServer, ref productModel, dialogueState, this.STRSTATES);
        }

        private void backgroundWorker1_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            // An empty table shows the no-item label instead of the grid; returned licences are
            // hidden.
            if (productModel.dt.Rows.Count > 0)
            {
                FillData(productGrid, productModel);
                productGrid.Show();
                productList_LBL.Show();
                UpdateGrid(productGrid, productModel, false, 4);
            }
            else
            {
                NoItemLBL.Show();
            }
            loadingLbl.Hide();
            loadingPicBox.Hide();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            Dispose();
        }

        private void btnHelp_Click(object sender, EventArgs e)
        {
            Help.ShowHelp(this, "CWLicenseMgr.chm", HelpNavigator.TopicId, ChmHelpConstants.IDH_SHOW_LICENSES);
        }
    }
}
