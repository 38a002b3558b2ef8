namespace CWActivationUI
{
    partial class ReactivateForm
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ReactivateForm));
            this.productList_LBL = new System.Windows.Forms.Label();
            this.btnHelp = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.btnReactivate = new System.Windows.Forms.Button();
            this.Agree_Lbl = new System.Windows.Forms.Label();
            this.PrivacyPolicy = new System.Windows.Forms.LinkLabel();
            this.chkboxAgree = new System.Windows.Forms.CheckBox();
            this.Options_Group_Box = new System.Windows.Forms.GroupBox();
            this.radioOffline = new System.Windows.Forms.RadioButton();
            this.radioOnline = new System.Windows.Forms.RadioButton();
            this.productGrid = new System.Windows.Forms.DataGridView();
            this.chk = new System.Windows.Forms.DataGridViewCheckBoxColumn();
            this.sub_header_reactivate = new System.Windows.Forms.Label();
            this.ActMainlbl = new System.Windows.Forms.Label();
            this.panel1 = new System.Windows.Forms.Panel();
            this.splitter1 = new System.Windows.Forms.Splitter();
            this.NoItemLBL = new System.Windows.Forms.Label();
            this.loadingLbl = new System.Windows.Forms.Label();
            this.loadingPicBox = new System.Windows.Forms.PictureBox();
            this.bckProductLoading = new System.ComponentModel.BackgroundWorker();
            this.selectAllChkBox = new System.Windows.Forms.CheckBox();
            this.Options_Group_Box.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.productGrid)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.loadingPicBox)).BeginInit();
            this.SuspendLayout();
            // 
            // bckProductLoading
            // 
            this.bckProductLoading.DoWork += new System.ComponentModel.DoWorkEventHandler(this.bckProductLoading_DoWork);
            this.bckProductLoading.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.bckProductLoading_RunWorkerCompleted);
            // 
            // selectAllChkBox
            // 
            this.selectAllChkBox.AutoSize = true;
            this.selectAllChkBox.CheckAlign = System.Drawing.ContentAlignment.TopRight;
            this.selectAllChkBox.Location = new System.Drawing.Point(580, 165);
            this.selectAllChkBox.Name = "selectAllChkBox";
            this.selectAllChkBox.Size = new System.Drawing.Size(71, 17);
            this.selectAllChkBox.TabIndex = 4;
            this.selectAllChkBox.Text = "Select all";
            this.selectAllChkBox.UseVisualStyleBackColor = true;
            this.selectAllChkBox.Click += new System.EventHandler(this.selectAllChkBox_Click);
            // 
            // loadingLbl
            // 
            this.loadingLbl.AutoSize = true;
            this.loadingLbl.Location = new System.Drawing.Point(211, 322);
            this.loadingLbl.Name = "loadingLbl";
            this.loadingLbl.Size = new System.Drawing.Size(291, 13);
            this.loadingLbl.TabIndex = 38;
            this.loadingLbl.Text = "Please wait while we are fetching all activated products";
            // 
            // loadingPicBox
            // 
            this.loadingPicBox.Image = global::CWActivationUI.Properties.Resources.MCSlider_loader;
            this.loadingPicBox.Location = new System.Drawing.Point(305, 270);
            this.loadingPicBox.Name = "loadingPicBox";
            this.loadingPicBox.Size = new System.Drawing.Size(36, 36);
            this.loadingPicBox.TabIndex = 37;
            this.loadingPicBox.TabStop = false;
            // 
            // NoItemLBL
            // 
            this.NoItemLBL.AutoSize = true;
            this.NoItemLBL.Location = new System.Drawing.Point(227, 309);
            this.NoItemLBL.Name = "NoItemLBL";
            this.NoItemLBL.Size = new System.Drawing.Size(245, 13);
            this.NoItemLBL.TabIndex = 36;
            this.NoItemLBL.Text = "There is no activated product on this machine.";
            // 
            // productList_LBL
            // 
            this.productList_LBL.AutoSize = true;
            this.productList_LBL.Location = new System.Drawing.Point(5, 169);
            this.productList_LBL.Name = "productList_LBL";
            this.productList_LBL.Size = new System.Drawing.Size(217, 13);
            this.productList_LBL.TabIndex = 35;
            this.productList_LBL.Text = "Products Associated with above IDs : test";
            // 
            // btnHelp
            // 
            this.btnHelp.Location = new System.Drawing.Point(574, 494);
            this.btnHelp.Name = "btnHelp";
            this.btnHelp.Size = new System.Drawing.Size(75, 23);
            this.btnHelp.TabIndex = 1;
            this.btnHelp.Text = "Help_test";
            this.btnHelp.UseVisualStyleBackColor = true;
            this.btnHelp.Click += new System.EventHandler(this.btnHelp_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(478, 494);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 0;
            this.btnCancel.Text = "Cancel_test";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnReactivate
            // 
            this.btnReactivate.Location = new System.Drawing.Point(305, 494);
            this.btnReactivate.Name = "btnReactivate";
            this.btnReactivate.Size = new System.Drawing.Size(155, 23);
            this.btnReactivate.TabIndex = 7;
            this.btnReactivate.Text = "Reactivate My Product_test";
            this.btnReactivate.UseVisualStyleBackColor = true;
            this.btnReactivate.Click += new System.EventHandler(this.btnReactivate_Click);
            // 
            // Agree_Lbl
            // 
            this.Agree_Lbl.AutoSize = true;
            this.Agree_Lbl.Location = new System.Drawing.Point(270, 454);
            this.Agree_Lbl.Name = "Agree_Lbl";
            this.Agree_Lbl.Size = new System.Drawing.Size(219, 13);
            this.Agree_Lbl.TabIndex = 33;
            this.Agree_Lbl.Text = "and agree to its terms and condition_test";
            // 
            // PrivacyPolicy
            // 
            this.PrivacyPolicy.AutoSize = true;
            this.PrivacyPolicy.Location = new System.Drawing.Point(198, 454);
            this.PrivacyPolicy.Name = "PrivacyPolicy";
            this.PrivacyPolicy.Size = new System.Drawing.Size(73, 13);
            this.PrivacyPolicy.TabIndex = 6;
            this.PrivacyPolicy.TabStop = true;
            this.PrivacyPolicy.Text = "Privacy Policy";
            this.PrivacyPolicy.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.PrivacyPolicy.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.PrivacyPolicy_LinkClicked);
            // 
            // chkboxAgree
            // 
            this.chkboxAgree.AutoSize = true;
            this.chkboxAgree.Location = new System.Drawing.Point(9, 454);
            this.chkboxAgree.Name = "chkboxAgree";
            this.chkboxAgree.Size = new System.Drawing.Size(223, 17);
            this.chkboxAgree.TabIndex = 5;
            this.chkboxAgree.Text = "I have read the ALDADEX Technologies _test";
            this.chkboxAgree.UseVisualStyleBackColor = true;
            this.chkboxAgree.CheckedChanged += new System.EventHandler(this.chkboxAgree_CheckedChanged);
            // 
            // Options_Group_Box
            // 
            this.Options_Group_Box.Controls.Add(this.radioOffline);
            this.Options_Group_Box.Controls.Add(this.radioOnline);
            this.Options_Group_Box.Location = new System.Drawing.Point(7, 68);
            this.Options_Group_Box.Name = "Options_Group_Box";
            this.Options_Group_Box.Size = new System.Drawing.Size(642, 91);
            this.Options_Group_Box.TabIndex = 27;
            this.Options_Group_Box.TabStop = false;
            this.Options_Group_Box.Text = "How would you like to activate_ test?";
            // 
            // radioOffline
            // 
            this.radioOffline.AutoSize = true;
            this.radioOffline.Enabled = false;
            this.radioOffline.Location = new System.Drawing.Point(7, 55);
            this.radioOffline.MaximumSize = new System.Drawing.Size(600, 17);
            this.radioOffline.MinimumSize = new System.Drawing.Size(0, 17);
            this.radioOffline.Name = "radioOffline";
            this.radioOffline.Size = new System.Drawing.Size(600, 17);
            this.radioOffline.TabIndex = 3;
            this.radioOffline.TabStop = true;
            this.radioOffline.Text = "Manually via E-Mail_test ( You can reactivate only if your system is connected to" +
    " Internet. If you want to reactivate manually you need deactivate the product an" +
    "d then activate it.)";
            this.radioOffline.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            this.radioOffline.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay;
            this.radioOffline.UseVisualStyleBackColor = true;
            this.radioOffline.CheckedChanged += new System.EventHandler(this.radioOffline_CheckedChanged);
            // 
            // radioOnline
            // 
            this.radioOnline.AutoSize = true;
            this.radioOnline.Checked = true;
            this.radioOnline.Location = new System.Drawing.Point(7, 32);
            this.radioOnline.Name = "radioOnline";
            this.radioOnline.Size = new System.Drawing.Size(292, 17);
            this.radioOnline.TabIndex = 2;
            this.radioOnline.TabStop = true;
            this.radioOnline.Text = "Automatically over the internet (recommended) _test";
            this.radioOnline.UseVisualStyleBackColor = true;
            this.radioOnline.CheckedChanged += new System.EventHandler(this.radioOnline_CheckedChanged);
            // 
            // productGrid
            // 
            this.productGrid.AllowUserToDeleteRows = false;
            this.productGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.productGrid.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight;
            this.productGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.productGrid.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
            this.chk});
            this.productGrid.Location = new System.Drawing.Point(7, 185);
            this.productGrid.Name = "productGrid";
            this.productGrid.ReadOnly = true;
            this.productGrid.Size = new System.Drawing.Size(642, 251);
            this.productGrid.TabIndex = 6;
            this.productGrid.TabStop = false;
            this.productGrid.CellContentClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.productGrid_CellClick);
            this.productGrid.ColumnAdded += new System.Windows.Forms.DataGridViewColumnEventHandler(this.productGrid_ColumnAdded);
            this.productGrid.SelectionChanged += new System.EventHandler(this.productGrid_SelectionChanged);
            // 
            // chk
            // 
            this.chk.HeaderText = "";
            this.chk.Name = "chk";
            this.chk.ReadOnly = true;
            // 
            // sub_header_reactivate
            // 
            this.sub_header_reactivate.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.sub_header_reactivate.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.sub_header_reactivate.Location = new System.Drawing.Point(7, 30);
            this.sub_header_reactivate.Name = "sub_header_reactivate";
            this.sub_header_reactivate.Size = new System.Drawing.Size(498, 19);
            this.sub_header_reactivate.TabIndex = 21;
            this.sub_header_reactivate.Text = "To activate your CAMWorks product you must select the activation IDs._test";
            this.sub_header_reactivate.UseCompatibleTextRendering = true;
            // 
            // ActMainlbl
            // 
            this.ActMainlbl.AutoSize = true;
            this.ActMainlbl.Font = new System.Drawing.Font("Segoe UI", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ActMainlbl.Location = new System.Drawing.Point(6, 11);
            this.ActMainlbl.Name = "ActMainlbl";
            this.ActMainlbl.Size = new System.Drawing.Size(259, 17);
            this.ActMainlbl.TabIndex = 19;
            this.ActMainlbl.Text = "Reactivate Your CAMWorks Product _test";
            // 
            // panel1
            // 
            this.panel1.Location = new System.Drawing.Point(12, 19);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(0, 1);
            this.panel1.TabIndex = 18;
            // 
            // splitter1
            // 
            this.splitter1.AccessibleRole = System.Windows.Forms.AccessibleRole.Separator;
            this.splitter1.BackColor = System.Drawing.SystemColors.Control;
            this.splitter1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.splitter1.Cursor = System.Windows.Forms.Cursors.Default;
            this.splitter1.Dock = System.Windows.Forms.DockStyle.Top;
            this.splitter1.Location = new System.Drawing.Point(0, 0);
            this.splitter1.Name = "splitter1";
            this.splitter1.Size = new System.Drawing.Size(656, 51);
            this.splitter1.TabIndex = 20;
            this.splitter1.TabStop = false;
            // 
            // ReactivateForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(656, 526);
            this.Controls.Add(this.selectAllChkBox);
            this.Controls.Add(this.loadingLbl);
            this.Controls.Add(this.loadingPicBox);
            this.Controls.Add(this.NoItemLBL);
            this.Controls.Add(this.productList_LBL);
            this.Controls.Add(this.btnHelp);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnReactivate);
            this.Controls.Add(this.Agree_Lbl);
            this.Controls.Add(this.PrivacyPolicy);
            this.Controls.Add(this.chkboxAgree);
            this.Controls.Add(this.Options_Group_Box);
            this.Controls.Add(this.productGrid);
            this.Controls.Add(this.sub_header_reactivate);
            this.Controls.Add(this.ActMainlbl);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.splitter1);
            this.Font = new System.Drawing.Font("Segoe UI", 8F);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "ReactivateForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Text = "CAMWorks Reactivation_test";
            this.Load += new System.EventHandler(this.ReactivateForm_Load);
            this.VisibleChanged += new System.EventHandler(this.ReactivateForm_VisibleChanged);
            this.KeyUp += new System.Windows.Forms.KeyEventHandler(this.ReactivateForm_KeyUp);
            this.Options_Group_Box.ResumeLayout(false);
            this.Options_Group_Box.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.productGrid)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.loadingPicBox)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
        private System.Windows.Forms.Label productList_LBL;
        private System.Windows.Forms.Button btnHelp;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.Button btnReactivate;
        private System.Windows.Forms.Label Agree_Lbl;
        private System.Windows.Forms.LinkLabel PrivacyPolicy;
        private System.Windows.Forms.CheckBox chkboxAgree;
        private System.Windows.Forms.RadioButton radioOffline;
        private System.Windows.Forms.RadioButton radioOnline;
        private System.Windows.Forms.GroupBox Options_Group_Box;
        private System.Windows.Forms.DataGridView productGrid;
        private System.Windows.Forms.Label sub_header_reactivate;
        private System.Windows.Forms.Label ActMainlbl;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.Splitter splitter1;
        private System.Windows.Forms.Label NoItemLBL;
        private System.Windows.Forms.Label loadingLbl;
        private System.Windows.Forms.PictureBox loadingPicBox;
        private System.ComponentModel.BackgroundWorker bckProductLoading;
        private System.Windows.Forms.CheckBox selectAllChkBox;
        private System.Windows.Forms.DataGridViewCheckBoxColumn chk;
    }
}
