#pragma warning disable 1591

namespace CWActivationUI
{
    partial class ActivationForm
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.Label ActMainlbl;
        private System.Windows.Forms.Splitter splitter1;
        private System.Windows.Forms.Label Act_Main_Text;
        private System.Windows.Forms.Label Act_ID_LBL;
        private System.Windows.Forms.ListBox ActivationIdListBox;
        private System.Windows.Forms.TextBox txtEntitlementNo;
        private System.Windows.Forms.Button Find_My_Product_Btn;
        private System.Windows.Forms.DataGridView productGrid;
        private System.Windows.Forms.GroupBox Options_Group_Box;
        private System.Windows.Forms.RadioButton radioOffline;
        private System.Windows.Forms.RadioButton radioOnline;
        private System.Windows.Forms.CheckBox chkboxAgree;
        private System.Windows.Forms.LinkLabel PrivacyPolicy;
        private System.Windows.Forms.Label Agree_Lbl;
        private System.Windows.Forms.Button btnActivate;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.Button btnHelp;
        private System.Windows.Forms.Button add;
        private System.Windows.Forms.Label productList_LBL;
        private System.Windows.Forms.LinkLabel linkLabel1;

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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ActivationForm));
            this.productList_LBL = new System.Windows.Forms.Label();
            this.add = new System.Windows.Forms.Button();
            this.btnHelp = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.btnActivate = new System.Windows.Forms.Button();
            this.Agree_Lbl = new System.Windows.Forms.Label();
            this.PrivacyPolicy = new System.Windows.Forms.LinkLabel();
            this.chkboxAgree = new System.Windows.Forms.CheckBox();
            this.Options_Group_Box = new System.Windows.Forms.GroupBox();
            this.radioOffline = new System.Windows.Forms.RadioButton();
            this.radioOnline = new System.Windows.Forms.RadioButton();
            this.productGrid = new System.Windows.Forms.DataGridView();
            this.Find_My_Product_Btn = new System.Windows.Forms.Button();
            this.txtEntitlementNo = new System.Windows.Forms.TextBox();
            this.ActivationIdListBox = new System.Windows.Forms.ListBox();
            this.Act_ID_LBL = new System.Windows.Forms.Label();
            this.Act_Main_Text = new System.Windows.Forms.Label();
            this.ActMainlbl = new System.Windows.Forms.Label();
            this.panel1 = new System.Windows.Forms.Panel();
            this.splitter1 = new System.Windows.Forms.Splitter();
            this.linkLabel1 = new System.Windows.Forms.LinkLabel();
            this.Options_Group_Box.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.productGrid)).BeginInit();
            this.SuspendLayout();
            // 
            // productList_LBL
            // 
            this.productList_LBL.AutoSize = true;
            this.productList_LBL.Location = new System.Drawing.Point(9, 302);
            this.productList_LBL.Name = "productList_LBL";
            this.productList_LBL.Size = new System.Drawing.Size(217, 13);
            this.productList_LBL.TabIndex = 17;
            this.productList_LBL.Text = "Products Associated with above IDs : test";
            // 
            // add
            // 
            this.add.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.add.Location = new System.Drawing.Point(453, 179);
            this.add.Name = "add";
            this.add.Size = new System.Drawing.Size(55, 23);
            this.add.TabIndex = 3;
            this.add.Text = "Add";
            this.add.UseVisualStyleBackColor = true;
            this.add.Click += new System.EventHandler(this.add_Click);
            // 
            // btnHelp
            // 
            this.btnHelp.Location = new System.Drawing.Point(430, 524);
            this.btnHelp.Name = "btnHelp";
            this.btnHelp.Size = new System.Drawing.Size(75, 23);
            this.btnHelp.TabIndex = 8;
            this.btnHelp.Text = "Help_test";
            this.btnHelp.UseVisualStyleBackColor = true;
            this.btnHelp.Click += new System.EventHandler(this.btnHelp_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(334, 524);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 7;
            this.btnCancel.Text = "Cancel_test";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnActivate
            // 
            this.btnActivate.Location = new System.Drawing.Point(174, 524);
            this.btnActivate.Name = "btnActivate";
            this.btnActivate.Size = new System.Drawing.Size(142, 23);
            this.btnActivate.TabIndex = 6;
            this.btnActivate.Text = "Activate My Product";
            this.btnActivate.UseVisualStyleBackColor = true;
            this.btnActivate.Click += new System.EventHandler(this.btnActivate_Click);
            // 
            // Agree_Lbl
            // 
            this.Agree_Lbl.AutoSize = true;
            this.Agree_Lbl.Location = new System.Drawing.Point(272, 494);
            this.Agree_Lbl.Name = "Agree_Lbl";
            this.Agree_Lbl.Size = new System.Drawing.Size(219, 13);
            this.Agree_Lbl.TabIndex = 25;
            this.Agree_Lbl.Text = "and agree to its terms and condition_test";
            // 
            // PrivacyPolicy
            // 
            this.PrivacyPolicy.AutoSize = true;
            this.PrivacyPolicy.Location = new System.Drawing.Point(202, 494);
            this.PrivacyPolicy.Name = "PrivacyPolicy";
            this.PrivacyPolicy.Size = new System.Drawing.Size(73, 13);
            this.PrivacyPolicy.TabIndex = 20;
            this.PrivacyPolicy.TabStop = true;
            this.PrivacyPolicy.Text = "Privacy Policy";
            this.PrivacyPolicy.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.PrivacyPolicy.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.PrivacyPolicy_LinkClicked);
            // 
            // chkboxAgree
            // 
            this.chkboxAgree.AutoSize = true;
            this.chkboxAgree.Location = new System.Drawing.Point(12, 494);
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
            this.Options_Group_Box.Location = new System.Drawing.Point(9, 57);
            this.Options_Group_Box.Name = "Options_Group_Box";
            this.Options_Group_Box.Size = new System.Drawing.Size(499, 91);
            this.Options_Group_Box.TabIndex = 18;
            this.Options_Group_Box.TabStop = false;
            this.Options_Group_Box.Text = "How would you like to activate_ test?";
            // 
            // radioOffline
            // 
            this.radioOffline.AutoSize = true;
            this.radioOffline.Location = new System.Drawing.Point(7, 56);
            this.radioOffline.Name = "radioOffline";
            this.radioOffline.Size = new System.Drawing.Size(151, 17);
            this.radioOffline.TabIndex = 10;
            this.radioOffline.TabStop = true;
            this.radioOffline.Text = " Manually via E-Mail_test";
            this.radioOffline.UseVisualStyleBackColor = true;
            this.radioOffline.Click += new System.EventHandler(this.radioOffline_Click);
            // 
            // radioOnline
            // 
            this.radioOnline.AutoSize = true;
            this.radioOnline.Checked = true;
            this.radioOnline.Location = new System.Drawing.Point(7, 32);
            this.radioOnline.Name = "radioOnline";
            this.radioOnline.Size = new System.Drawing.Size(292, 17);
            this.radioOnline.TabIndex = 9;
            this.radioOnline.TabStop = true;
            this.radioOnline.Text = "Automatically over the internet (recommended) _test";
            this.radioOnline.UseVisualStyleBackColor = true;
            this.radioOnline.Click += new System.EventHandler(this.radioOnline_Click);
            // 
            // productGrid
            // 
            this.productGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.productGrid.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight;
            this.productGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.productGrid.Location = new System.Drawing.Point(12, 318);
            this.productGrid.MultiSelect = false;
            this.productGrid.Name = "productGrid";
            this.productGrid.ReadOnly = true;
            this.productGrid.Size = new System.Drawing.Size(496, 150);
            this.productGrid.TabIndex = 17;
            this.productGrid.TabStop = false;
            // 
            // Find_My_Product_Btn
            // 
            this.Find_My_Product_Btn.Enabled = false;
            this.Find_My_Product_Btn.Location = new System.Drawing.Point(64, 268);
            this.Find_My_Product_Btn.Name = "Find_My_Product_Btn";
            this.Find_My_Product_Btn.Size = new System.Drawing.Size(323, 23);
            this.Find_My_Product_Btn.TabIndex = 4;
            this.Find_My_Product_Btn.Text = "Find My Product_test";
            this.Find_My_Product_Btn.UseVisualStyleBackColor = true;
            this.Find_My_Product_Btn.Click += new System.EventHandler(this.findmyproduct_Click);
            // 
            // txtEntitlementNo
            // 
            this.txtEntitlementNo.Location = new System.Drawing.Point(12, 180);
            this.txtEntitlementNo.Name = "txtEntitlementNo";
            this.txtEntitlementNo.Size = new System.Drawing.Size(440, 22);
            this.txtEntitlementNo.TabIndex = 2;
            this.txtEntitlementNo.TextChanged += new System.EventHandler(this.txtEntitlementNo_TextChanged);
            this.txtEntitlementNo.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.EntitleListBoxKeyPressed);
            // 
            // ActivationIdListBox
            // 
            this.ActivationIdListBox.BackColor = System.Drawing.SystemColors.Control;
            this.ActivationIdListBox.FormattingEnabled = true;
            this.ActivationIdListBox.Location = new System.Drawing.Point(12, 202);
            this.ActivationIdListBox.Name = "ActivationIdListBox";
            this.ActivationIdListBox.SelectionMode = System.Windows.Forms.SelectionMode.None;
            this.ActivationIdListBox.Size = new System.Drawing.Size(440, 56);
            this.ActivationIdListBox.TabIndex = 24;
            this.ActivationIdListBox.TabStop = false;
            // 
            // Act_ID_LBL
            // 
            this.Act_ID_LBL.AutoSize = true;
            this.Act_ID_LBL.Location = new System.Drawing.Point(9, 155);
            this.Act_ID_LBL.Name = "Act_ID_LBL";
            this.Act_ID_LBL.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Act_ID_LBL.Size = new System.Drawing.Size(96, 13);
            this.Act_ID_LBL.TabIndex = 23;
            this.Act_ID_LBL.Text = "Activation ID_test";
            this.Act_ID_LBL.Click += new System.EventHandler(this.Act_ID_LBL_Click);
            // 
            // Act_Main_Text
            // 
            this.Act_Main_Text.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.Act_Main_Text.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Act_Main_Text.Location = new System.Drawing.Point(7, 25);
            this.Act_Main_Text.Name = "Act_Main_Text";
            this.Act_Main_Text.Size = new System.Drawing.Size(498, 19);
            this.Act_Main_Text.TabIndex = 22;
            this.Act_Main_Text.Text = "To activate your CAMWorks product you must use the Activation IDs._test";
            this.Act_Main_Text.UseCompatibleTextRendering = true;
            // 
            // ActMainlbl
            // 
            this.ActMainlbl.AutoSize = true;
            this.ActMainlbl.Font = new System.Drawing.Font("Segoe UI", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ActMainlbl.Location = new System.Drawing.Point(6, 9);
            this.ActMainlbl.Name = "ActMainlbl";
            this.ActMainlbl.Size = new System.Drawing.Size(285, 17);
            this.ActMainlbl.TabIndex = 1;
            this.ActMainlbl.Text = "Activate/Deactivate Your CAMWorks Product";
            // 
            // panel1
            // 
            this.panel1.Location = new System.Drawing.Point(12, 12);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(0, 1);
            this.panel1.TabIndex = 0;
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
            this.splitter1.Size = new System.Drawing.Size(517, 51);
            this.splitter1.TabIndex = 21;
            this.splitter1.TabStop = false;
            // 
            // linkLabel1
            // 
            this.linkLabel1.AutoSize = true;
            this.linkLabel1.Location = new System.Drawing.Point(315, 471);
            this.linkLabel1.Name = "linkLabel1";
            this.linkLabel1.Size = new System.Drawing.Size(193, 13);
            this.linkLabel1.TabIndex = 26;
            this.linkLabel1.TabStop = true;
            this.linkLabel1.Text = "Click here to open the license portal";
            this.linkLabel1.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.linkLabel1_LinkClicked);
            // 
            // ActivationForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.Control;
            this.ClientSize = new System.Drawing.Size(517, 564);
            this.Controls.Add(this.linkLabel1);
            this.Controls.Add(this.productList_LBL);
            this.Controls.Add(this.add);
            this.Controls.Add(this.btnHelp);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnActivate);
            this.Controls.Add(this.Agree_Lbl);
            this.Controls.Add(this.PrivacyPolicy);
            this.Controls.Add(this.chkboxAgree);
            this.Controls.Add(this.Options_Group_Box);
            this.Controls.Add(this.productGrid);
            this.Controls.Add(this.Find_My_Product_Btn);
            this.Controls.Add(this.txtEntitlementNo);
            this.Controls.Add(this.ActivationIdListBox);
            this.Controls.Add(this.Act_ID_LBL);
            this.Controls.Add(this.Act_Main_Text);
            this.Controls.Add(this.ActMainlbl);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.splitter1);
            this.Font = new System.Drawing.Font("Segoe UI", 8F);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "ActivationForm";
            this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show;
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Text = "CAMWorks Product Activation _test";
            this.Load += new System.EventHandler(this.ActivationForm_Load);
            this.KeyUp += new System.Windows.Forms.KeyEventHandler(this.ActivationForm_KeyUp);
            this.Options_Group_Box.ResumeLayout(false);
            this.Options_Group_Box.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.productGrid)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
    }
}

#pragma warning restore 1591
