using System.Collections.Generic;
using CWWebAPI.Model;
using LicensingStandIn;

namespace CWWebAPI
{
    /// <summary>
    /// Hands each online call to the licence server and turns a refusal into the status the
    /// dialogs handle, keeping its code and message for GetLastError.
    /// </summary>
    public class OnlineAPI : IWebApi
    {
        private readonly LicenseServer server = new LicenseServer();
        private ErrorObject lastError = new ErrorObject() { ErrorCode = -1, ErrorMessage = "" };

        /// <summary>
        /// env is true for the production licence server, the only one this library knows.
        /// </summary>
        public static void GetEnvironment(ref bool env)
        {
            env = true;
        }

        public ErrorObject GetLastError()
        {
            return lastError;
        }

        private bool Refused(Refusal refusal)
        {
            if (refusal == null)
                return false;
            lastError = new ErrorObject() { ErrorCode = refusal.Code, ErrorMessage = refusal.Message };
            return true;
        }

        /// <summary>
        /// Adds the products the activation id entitles to into the product's table.
        /// </summary>
        public APISTATUS GetAllProduct(bool isServer, string activationId, ref Product product)
        {
            List<string[]> found = new List<string[]>();
            if (Refused(server.FindProducts(isServer, activationId, found)))
                return APISTATUS.WEB_UNKNOWN_ERROR;
            foreach (string[] row in found)
                product.dt.Rows.Add(row);
            product.ActivationIds.Add(activationId);
            return APISTATUS.Successfull;
        }

        public APISTATUS DeactivateAllProduct(bool isServer, string productName, List<string> activationIds)
        {
            if (Refused(server.Deactivate(isServer, activationIds)))
                return APISTATUS.ERROR;
            new RegistryUpdate().UpdateRegistry(isServer, productName);
            return APISTATUS.SUCCESS;
        }

        /// <summary>
        /// Activates the ids, or reactivates them for State.RA; the activated ids are added to the
        /// product when one is given, and the registry of the named product is updated.
        /// </summary>
        public APISTATUS ActiavteProducts(bool isServer, List<string> activationIds, string userName, string email, State state, Product product, string productName)
        {
            Refusal refusal = state == State.RA ? server.Reactivate(isServer, activationIds, userName, email)
                                                : server.Activate(isServer, activationIds, userName, email);
            if (Refused(refusal))
                return APISTATUS.RETURN_FAILED;
            if (product != null)
                product.ActivationIds.UnionWith(activationIds);
            if (productName != null)
                new RegistryUpdate().UpdateRegistry(isServer, productName);
            return APISTATUS.RETURN_SUCCESS;
        }

        /// <summary>
        /// SUCCESS when the licence server answers; WEB_ERROR, with the refusal kept for
        /// GetLastError, when it does not.
        /// </summary>
        public APISTATUS TestLicenseServer(bool isServer)
        {
            if (Refused(server.Connect(isServer)))
                return APISTATUS.WEB_ERROR;
            return APISTATUS.SUCCESS;
        }

        /// <summary>
        /// REACHED_TO_MACHINE_ACTIVATED_LIMIT when this machine already holds the id activated.
        /// </summary>
        public APISTATUS GetActivationIDState(bool isServer, string activationId)
        {
            return server.ActivationIdState(isServer, activationId) == 1 ? APISTATUS.REACHED_TO_MACHINE_ACTIVATED_LIMIT : APISTATUS.SUCCESS;
        }
    }
}
