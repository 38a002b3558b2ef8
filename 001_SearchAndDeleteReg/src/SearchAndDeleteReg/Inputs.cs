/*
 * Dialog that lets the user pick one add-in version and then runs the registry cleanup for it with
 * message boxes enabled. The constructor fills the combo box. OK reads the selection, hands it to
 * CWDeleteRegistry, waits for the deletion and its summary to finish, and then closes the form.
 */
namespace SearchAndDeleteReg
{
    using System;
    using System.Windows.Forms;
    using Microsoft.Win32;

    public partial class Inputs : Form
    {
        private string m_sCWVersion = "";
        RegistryKey m_BaseRegistryKey = Registry.CurrentUser;
        public Inputs()
        {
            InitializeComponent();

            cwversion_combo.Items.Add("CAMWorks 2021");
            cwversion_combo.Items.Add("CAMWorks 2022");
            cwversion_combo.Items.Add("CAMWorks 2023");
            cwversion_combo.Items.Add("CAMWorks TBM");
            // Index 2 preselects the third item added above, so OK works even if the user never
            // opens the list.
            cwversion_combo.SelectedIndex = 2;

        }

        private void cwversion_combo_SelectedIndexChanged(object sender, EventArgs e)
        {

        }

        private void Inputs_Load(object sender, EventArgs e)
        {

        }

        private void button_ok_Click(object sender, EventArgs e)
        {
            m_sCWVersion = cwversion_combo.SelectedItem.ToString(); 
            if (m_sCWVersion.Length < 1)
            {
                MessageBox.Show(this,"Select Valid CAMWorks Version", "CAMWorks", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            // Passing true turns on the message boxes. The cleanup runs on the UI thread, so the
            // dialog stays open until the summary box is dismissed.
            CWDeleteRegistry deleteRegistry = new CWDeleteRegistry(m_sCWVersion, true);
            if (deleteRegistry != null)
            {
                deleteRegistry.DeleteCWToolbarKeysInSWReg();
            }
            this.Close();
        }

        private void button_cancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}
