/*
 * Provides a base Windows Forms window shared by the activation dialogs. The constructor stores
 * the dialog state, server flag, product name and position, then builds a Product model from the
 * state. It then calls the overridable InitializeComponent and afterwards loads three localized
 * state labels into STRSTATES. The helper methods fetch resource strings with the product name or
 * an item id filled in, bind a Product's table to a grid, and hide grid rows by comparing one
 * column against those labels.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using CWWebAPI.Model;
using CWActivationUI.Helper;
using System.Drawing.Text;
using System.Drawing.Drawing2D;

namespace CWActivationUI
{
    public class ParentForm : Form
    {
        private IContainer components;
        public bool isServer;
        public State dialogueState;
        public String productName;
        public Product productModel;
        /// <summary>
        /// Holds the not-present, active and return state texts at indexes 0, 1 and 2; UpdateGrid
        /// compares grid cells against index 2.
        /// </summary>
        public string[] STRSTATES;

        public int x
        {
            get; set;
        }

        public int y
        {
            get; set;
        }
        public ParentForm()
        {

        }
        public ParentForm(State state, bool isServer, String productName, int x, int y)
        {
            this.isServer = isServer;
            this.dialogueState = state;
            this.productName = productName;
            this.x = x;
            this.y = y;
            this.productModel = new Product(state);
            this.KeyPreview = true;
            // InitializeComponent is virtual and runs after the fields above are set, so an
            // override can read state, product name and position. STRSTATES is filled only
            // afterwards and is still null during that call.
            InitializeComponent();
            STRSTATES = new string[] { GetResActivationValue("ACTIVATION_NOT_PRESENT"), GetResActivationValue("ACTIVATION_ACTIVE_SATE"), GetResActivationValue("ACTIVATION_RETURN_SATE") };
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        public virtual void InitializeComponent()
        {
        }

        public String GetPropertyValue(String name)
        {
            // The named resource must exist, since GetObject's result is dereferenced directly.
            // Every "%s" in the text is replaced with productName, so "Activate %s" with product
            // "X" becomes "Activate X".
            String text = Properties.Resources.ResourceManager.GetObject(name).ToString();
            if (text.Contains("%s"))
            {
                text = text.Replace("%s", productName);
            }
            return text;
        }

        public String GetErrorCodeValue(String name)
        {
            // Does the same substitution as GetPropertyValue, but reads from the error-code
            // resource set.
            String text = Properties.ErrorCode.ResourceManager.GetObject(name).ToString();
            if (text.Contains("%s"))
            {
                text = text.Replace("%s", productName);
            }
            return text;
        }

        public string GetResActivationValue(string name, string id = null)
        {
            String text = Properties.Actvation.ResourceManager.GetObject(name).ToString();
            // The "{item}" placeholder is filled only when an id is passed; with the default null,
            // the text is returned with the placeholder intact.
            if (id != null)
            {
              if (text.Contains("{item}"))
              {
                 text = text.Replace("{item}", id);
              }
            }
            return text;
        }

        public void FillData(DataGridView productGrid,Product productModel)
        {
            productGrid.DataSource = productModel.dt;
            productGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            productGrid.AutoResizeColumns();
            // Turning off user-added rows removes the blank new-row line, so Rows holds only the
            // model's records when UpdateGrid walks them.
            productGrid.AllowUserToAddRows = false;
            productGrid.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders);
            productGrid.Enabled = true;
        }


        /// <summary>
        /// Returns true when agreeing and either offline mode is on or at least one license is
        /// active. For example, (true, false, 0) gives false, (true, false, 2) gives true, and any
        /// call with agree false gives false.
        /// </summary>
        public bool ChangeButtonState(bool agreeBtnState, bool offlineBtnState, int countOfActiveLicense)
        {
            if (agreeBtnState == true && offlineBtnState == true)
                return true;
            else if (agreeBtnState == true && countOfActiveLicense > 0)
                return true;
            return false;
        }

        public List<Troubleshoot> GetInitialErrorModel()
        {
            // Lists three checks in order: LAN, internet, then license server. Only the first
            // starts as working and the other two as not yet started.
            return new List<Troubleshoot>()
           {
             new Troubleshoot()
             {
                  Checks = GetPropertyValue("LANCONNECTION"),
                  State = TROUBLESHOOTSTATES.WORKING
             },
              new Troubleshoot()
             {
                  Checks = GetPropertyValue("INTERNETCONNECTION"),
                  State = TROUBLESHOOTSTATES.NOTYETSTARTED
             },

              new Troubleshoot()
             {
                  Checks = GetPropertyValue("LICENSEERVERCONNECTION"),
                  State = TROUBLESHOOTSTATES.NOTYETSTARTED
             }
           };
        }

        public int UpdateGrid(DataGridView dataGrid, Product model, bool isOffline, int col)
        {
            int count = 0;

            // Binding is suspended while rows are hidden because a bound DataGridView will not
            // make its current row invisible; resuming afterwards restores position tracking.
            CurrencyManager currencyManager = (CurrencyManager)BindingContext[dataGrid.DataSource];
            currencyManager.SuspendBinding();

            foreach (DataGridViewRow dr in dataGrid.Rows)
            {
                // Outside offline mode, rows whose cell in column col equals the return-state text
                // are hidden and counted. In offline mode every row is shown, so the result is 0.
                if (((string)dr.Cells[col].Value == STRSTATES[2]) && (isOffline == false))
                {
                    dr.Visible = false;
                    count++;
                }
                else
                {
                    dr.Visible = true;
                }
            }
            currencyManager.ResumeBinding();
            dataGrid.Update();


            return count;
        }


    }
}
