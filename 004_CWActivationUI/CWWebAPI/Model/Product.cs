using System.Collections.Generic;
using System.Data;
using CWWebAPI.Helper;

namespace CWWebAPI.Model
{
    /// <summary>
    /// The products of one dialog: a table whose column 3 is the activation id and column 4 its
    /// state text, and the set of activation ids it holds.
    /// </summary>
    public class Product
    {
        public DataTable dt = new DataTable();
        public HashSet<string> ActivationIds = new HashSet<string>();
        public bool isActIdActivatable = true;
        public BackgroundLicenseUpdates.ActivateState ActIDstate = BackgroundLicenseUpdates.ActivateState.Activatable;

        public Product(State state)
        {
            dt.Columns.Add("Product");
            dt.Columns.Add("Version");
            dt.Columns.Add("Expiry");
            dt.Columns.Add("Activation ID");
            dt.Columns.Add("State");
        }

        /// <summary>
        /// Takes the state this machine holds for the activation id: 1 already activated, 2
        /// disabled, anything else activatable.
        /// </summary>
        public void Initialize(bool isServer, string activationId)
        {
            isActIdActivatable = true;
            switch (new CommonLibrary().GetActivationIDState(isServer, activationId))
            {
                case 1: ActIDstate = BackgroundLicenseUpdates.ActivateState.AlreadyActivated; break;
                case 2: ActIDstate = BackgroundLicenseUpdates.ActivateState.ActivationIdDisabled; break;
                default: ActIDstate = BackgroundLicenseUpdates.ActivateState.Activatable; break;
            }
        }
    }
}
