/*
 * Declares the online calls that OnlineAPI implements: each returns an APISTATUS, and the code and
 * message of a refusal are read afterwards through GetLastError, so callers check the status
 * first.
 */
using System.Collections.Generic;
using CWWebAPI.Model;

namespace CWWebAPI
{
    /// <summary>
    /// The online calls to the licence server.
    /// </summary>
    public interface IWebApi
    {
        /// <summary>
        /// product is passed by ref and filled with rows.
        /// </summary>
        APISTATUS GetAllProduct(bool isServer, string activationId, ref Product product);
        ErrorObject GetLastError();
        APISTATUS DeactivateAllProduct(bool isServer, string productName, List<string> activationIds);
        APISTATUS ActiavteProducts(bool isServer, List<string> activationIds, string userName, string email, State state, Product product, string productName);
        APISTATUS GetActivationIDState(bool isServer, string activationId);
        APISTATUS TestLicenseServer(bool isServer);
    }
}
