namespace CWActivationUI
{
    partial class DeactivationForm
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DeactivationForm));
            this.splitter1 = new System.Windows.Forms.Splitter();
            this.DeactMainlbl = new System.Windows.Forms.Label();
            this.loadingPicBox = new System.Windows.Forms.PictureBox();
            this.loadingLbl = new System.Windows.Forms.Label();
            this.backgroundWorker1 = new System.ComponentModel.BackgroundWorker();
            this.productListLbl = new System.Windows.Forms.Label();
            this.Agree_Lbl = new System.Windows.Forms.Label();
            this.PrivacyPolicy = new System.Windows.Forms.LinkLabel();
            this.chkboxAgree = new System.Windows.Forms.CheckBox();
            this.btnHelp = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.btnDeactivate = new System.Windows.Forms.Button();
            this.Options_Group_Box = new System.Windows.Forms.GroupBox();
            this.radioOffline = new System.Windows.Forms.RadioButton();
            this.radioOnline = new System.Windows.Forms.RadioButton();
            this.NoItemLBL = new System.Windows.Forms.Label();
            this.SUB_HEADER_DEACTIVATE = new System.Windows.Forms.Label();
            this.productGrid1 = new System.Windows.Forms.DataGridView();
            ((System.ComponentModel.ISupportInitialize)(this.loadingPicBox)).BeginInit();
            this.Options_Group_Box.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.productGrid1)).BeginInit();
            this.SuspendLayout();
            // 
            // splitter1
            // 
            this.splitter1.AccessibleRole = System.Windows.Forms.AccessibleRole.Separator;
            this.splitter1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.splitter1.Cursor = System.Windows.Forms.Cursors.Default;
            this.splitter1.Dock = System.Windows.Forms.DockStyle.Top;
            this.splitter1.Location = new System.Drawing.Point(0, 0);
            this.splitter1.Name = "splitter1";
            this.splitter1.Size = new System.Drawing.Size(515, 51);
            this.splitter1.TabIndex = 0;
            this.splitter1.TabStop = false;
            // 
            // DeactMainlbl
            // 
            this.DeactMainlbl.AutoSize = true;
            this.DeactMainlbl.Font = new System.Drawing.Font("Segoe UI", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.DeactMainlbl.ForeColor = System.Drawing.SystemColors.ControlText;
            this.DeactMainlbl.Location = new System.Drawing.Point(9, 9);
            this.DeactMainlbl.Name = "DeactMainlbl";
            this.DeactMainlbl.Size = new System.Drawing.Size(215, 17);
            this.DeactMainlbl.TabIndex = 1;
            this.DeactMainlbl.Text = "CAMWorks : License Deactivation";
            // 
            // loadingPicBox
            // 
            this.loadingPicBox.Image = global::CWActivationUI.Properties.Resources.MCSlider_loader;
            this.loadingPicBox.Location = new System.Drawing.Point(226, 220);
            this.loadingPicBox.Name = "loadingPicBox";
            this.loadingPicBox.Size = new System.Drawing.Size(36, 36);
            this.loadingPicBox.TabIndex = 2;
            this.loadingPicBox.TabStop = false;
            // 
            // loadingLbl
            // 
            this.loadingLbl.AutoSize = true;
            this.loadingLbl.Location = new System.Drawing.Point(126, 273);
            this.loadingLbl.Name = "loadingLbl";
            this.loadingLbl.Size = new System.Drawing.Size(291, 13);
            this.loadingLbl.TabIndex = 3;
            this.loadingLbl.Text = "Please wait while we are fetching all activated products";
            // 
            // backgroundWorker1
            // 
            this.backgroundWorker1.DoWork += new System.ComponentModel.DoWorkEventHandler(this.backgroundWorker1_DoWork);
            this.backgroundWorker1.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(this.backgroundWorker1_RunWorkerCompleted);
            // 
            // productListLbl
            // 
            this.productListLbl.AutoSize = true;
            this.productListLbl.Location = new System.Drawing.Point(9, 158);
            this.productListLbl.Name = "productListLbl";
            this.productListLbl.Size = new System.Drawing.Size(137, 13);
            this.productListLbl.TabIndex = 5;
            this.productListLbl.Text = "List of product activated :";
            // 
            // Agree_Lbl
            // 
            this.Agree_Lbl.AutoSize = true;
            this.Agree_Lbl.Location = new System.Drawing.Point(276, 403);
            this.Agree_Lbl.Name = "Agree_Lbl";
            this.Agree_Lbl.Size = new System.Drawing.Size(219, 13);
            this.Agree_Lbl.TabIndex = 15;
            this.Agree_Lbl.Text = "and agree to its terms and condition_test";
            // 
            // PrivacyPolicy
            // 
            this.PrivacyPolicy.AutoSize = true;
            this.PrivacyPolicy.Location = new System.Drawing.Point(204, 403);
            this.PrivacyPolicy.Name = "PrivacyPolicy";
            this.PrivacyPolicy.Size = new System.Drawing.Size(73, 13);
            this.PrivacyPolicy.TabIndex = 14;
            this.PrivacyPolicy.TabStop = true;
            this.PrivacyPolicy.Text = "Privacy Policy";
            this.PrivacyPolicy.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.PrivacyPolicy.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.PrivacyPolicy_LinkClicked);
            // 
            // chkboxAgree
            // 
            this.chkboxAgree.AutoSize = true;
            this.chkboxAgree.Location = new System.Drawing.Point(15, 403);
            this.chkboxAgree.Name = "chkboxAgree";
            this.chkboxAgree.Size = new System.Drawing.Size(223, 17);
            this.chkboxAgree.TabIndex = 13;
            this.chkboxAgree.Text = "I have read the ALDADEX Technologies _test";
            this.chkboxAgree.UseVisualStyleBackColor = true;
            this.chkboxAgree.CheckedChanged += new System.EventHandler(this.chkboxAgree_CheckedChanged);
            // 
            // btnHelp
            // 
            this.btnHelp.Location = new System.Drawing.Point(429, 440);
            this.btnHelp.Name = "btnHelp";
            this.btnHelp.Size = new System.Drawing.Size(75, 23);
            this.btnHelp.TabIndex = 18;
            this.btnHelp.Text = "Help_test";
            this.btnHelp.UseVisualStyleBackColor = true;
            this.btnHelp.Click += new System.EventHandler(this.btnHelp_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(333, 440);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(75, 23);
            this.btnCancel.TabIndex = 17;
            this.btnCancel.Text = "Cancel_test";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnDeactivate
            // 
            this.btnDeactivate.Location = new System.Drawing.Point(173, 440);
            this.btnDeactivate.Name = "btnDeactivate";
            this.btnDeactivate.Size = new System.Drawing.Size(142, 23);
            this.btnDeactivate.TabIndex = 16;
            this.btnDeactivate.Text = "Deactivate My Product";
            this.btnDeactivate.UseVisualStyleBackColor = true;
            this.btnDeactivate.Click += new System.EventHandler(this.ProcessDeactivate);
            // 
            // Options_Group_Box
            // 
            this.Options_Group_Box.Controls.Add(this.radioOffline);
            this.Options_Group_Box.Controls.Add(this.radioOnline);
            this.Options_Group_Box.Location = new System.Drawing.Point(8, 57);
            this.Options_Group_Box.Name = "Options_Group_Box";
            this.Options_Group_Box.Size = new System.Drawing.Size(499, 85);
            this.Options_Group_Box.TabIndex = 19;
            this.Options_Group_Box.TabStop = false;
            this.Options_Group_Box.Text = "How would you like to activate_ test?";
            // 
            // radioOffline
            // 
            this.radioOffline.AutoSize = true;
            this.radioOffline.Location = new System.Drawing.Point(7, 56);
            this.radioOffline.Name = "radioOffline";
            this.radioOffline.Size = new System.Drawing.Size(151, 17);
            this.radioOffline.TabIndex = 1;
            this.radioOffline.Text = " Manually via E-Mail_test";
            this.radioOffline.UseVisualStyleBackColor = true;
            this.radioOffline.CheckedChanged += new System.EventHandler(this.radioOffline_CheckedChanged);
            // 
            // radioOnline
            // 
            this.radioOnline.AutoSize = true;
            this.radioOnline.Checked = true;
            this.radioOnline.Location = new System.Drawing.Point(7, 29);
            this.radioOnline.Name = "radioOnline";
            this.radioOnline.Size = new System.Drawing.Size(292, 17);
            this.radioOnline.TabIndex = 0;
            this.radioOnline.TabStop = true;
            this.radioOnline.Text = "Automatically over the internet (recommended) _test";
            this.radioOnline.UseVisualStyleBackColor = true;
            this.radioOnline.CheckedChanged += new System.EventHandler(this.radioOnline_CheckedChanged);
            // 
            // NoItemLBL
            // 
            this.NoItemLBL.AutoSize = true;
            this.NoItemLBL.Location = new System.Drawing.Point(140, 273);
            this.NoItemLBL.Name = "NoItemLBL";
            this.NoItemLBL.Size = new System.Drawing.Size(245, 13);
            this.NoItemLBL.TabIndex = 20;
            this.NoItemLBL.Text = "There is no activated product on this machine.";
            // 
            // SUB_HEADER_DEACTIVATE
            // 
            this.SUB_HEADER_DEACTIVATE.AutoSize = true;
            this.SUB_HEADER_DEACTIVATE.Location = new System.Drawing.Point(12, 29);
            this.SUB_HEADER_DEACTIVATE.Name = "SUB_HEADER_DEACTIVATE";
            this.SUB_HEADER_DEACTIVATE.Size = new System.Drawing.Size(140, 13);
            this.SUB_HEADER_DEACTIVATE.TabIndex = 21;
            this.SUB_HEADER_DEACTIVATE.Text = "SUB_HEADER_DEACTIVATE";
            // 
            // productGrid1
            // 
            this.productGrid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill;
            this.productGrid1.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight;
            this.productGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.productGrid1.Location = new System.Drawing.Point(12, 177);
            this.productGrid1.MultiSelect = false;
            this.productGrid1.Name = "productGrid1";
            this.productGrid1.ReadOnly = true;
            this.productGrid1.Size = new System.Drawing.Size(495, 206);
            this.productGrid1.TabIndex = 4;
            this.productGrid1.TabStop = false;
            // 
            // DeactivationForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(515, 486);
            this.Controls.Add(this.SUB_HEADER_DEACTIVATE);
            this.Controls.Add(this.NoItemLBL);
            this.Controls.Add(this.Options_Group_Box);
            this.Controls.Add(this.btnHelp);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnDeactivate);
            this.Controls.Add(this.Agree_Lbl);
            this.Controls.Add(this.PrivacyPolicy);
            this.Controls.Add(this.chkboxAgree);
            this.Controls.Add(this.productListLbl);
            this.Controls.Add(this.productGrid1);
            this.Controls.Add(this.loadingLbl);
            this.Controls.Add(this.loadingPicBox);
            this.Controls.Add(this.DeactMainlbl);
            this.Controls.Add(this.splitter1);
            this.Font = new System.Drawing.Font("Segoe UI", 8F);
            this.ForeColor = System.Drawing.SystemColors.ControlText;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "DeactivationForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Text = "CAMWorks Deactivation_test";
            this.VisibleChanged += new System.EventHandler(this.DeactivationForm_VisibleChanged);
            this.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DeactivationForm_KeyUp);
            ((System.ComponentModel.ISupportInitialize)(this.loadingPicBox)).EndInit();
            this.Options_Group_Box.ResumeLayout(false);
            this.Options_Group_Box.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.productGrid1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Splitter splitter1;
        private System.Windows.Forms.Label DeactMainlbl;
        private System.Windows.Forms.PictureBox loadingPicBox;
        private System.Windows.Forms.Label loadingLbl;
        private System.ComponentModel.BackgroundWorker backgroundWorker1;
        private System.Windows.Forms.Label productListLbl;
        private System.Windows.Forms.Label Agree_Lbl;
        private System.Windows.Forms.LinkLabel PrivacyPolicy;
        private System.Windows.Forms.CheckBox chkboxAgree;
        private System.Windows.Forms.Button btnHelp;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.Button btnDeactivate;
        private System.Windows.Forms.GroupBox Options_Group_Box;
        private System.Windows.Forms.RadioButton radioOffline;
        private System.Windows.Forms.RadioButton radioOnline;
        private System.Windows.Forms.Label NoItemLBL;
        private System.Windows.Forms.Label SUB_HEADER_DEACTIVATE;
        private System.Windows.Forms.DataGridView productGrid1;
    }
}
