/*
 * Compile-only placeholders for the three dialogs and the grid animator that the next issue
 * writes (TestConnectionDialog, ShowLicensesDialog, UserDetailForm, DataGridViewImageAnimator);
 * this file is replaced by them.
 */
using System.Windows.Forms;
using CWWebAPI;
using CWWebAPI.Model;

namespace CWActivationUI
{
    public class TestConnectionDialog : ParentForm
    {
        public TestConnectionDialog(State state, bool isServer, string productName, int x, int y, ErrorObject error) : base(state, isServer, productName, x, y)
        {
        }
    }

    public class ShowLicensesDialog : ParentForm
    {
        public ShowLicensesDialog(State state, bool isServer, string productName, int x, int y, bool isStandalone = false) : base(state, isServer, productName, x, y)
        {
        }
    }
}

namespace CWActivationUI.Dialog
{
    public class UserDetailForm : ParentForm
    {
        public UserDetailForm(State state, bool isServer, string productName, int x, int y, ActivationForm owner, ListBox activationIds) : base(state, isServer, productName, x, y)
        {
        }
    }
}

namespace CWActivationUI.Helper
{
    public class DataGridViewImageAnimator
    {
        public DataGridViewImageAnimator(DataGridView grid)
        {
        }
    }
}
