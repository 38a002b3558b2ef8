/*
 * Stand-in for the licence server and the licensing engine behind the activation library (004),
 * which cannot be had here. It always refuses: it knows no product for any activation id,
 * activates, deactivates and reactivates nothing, holds no local licence and accepts no response
 * file. Refusal codes are those of the program's ErrorCode resources.
 */
using System.Collections.Generic;

namespace LicensingStandIn
{
    /// <summary>
    /// Why a request was refused.
    /// </summary>
    public class Refusal
    {
        public int Code { get; private set; }
        public string Message { get; private set; }

        public Refusal(int code, string message)
        {
            Code = code;
            Message = message;
        }
    }

    public class LicenseServer
    {
        /// <summary>ErrorCode 11002: the licence server is unreachable.</summary>
        public const int ServerUnreachable = 11002;
        /// <summary>ErrorCode 50023: the value passed in the response is invalid.</summary>
        public const int ResponseRejected = 50023;

        private static Refusal Unreachable()
        {
            return new Refusal(ServerUnreachable, "The licence server cannot be reached: this build has only a stand-in, which refuses every request.");
        }

        /// <summary>
        /// Opens a connection to the licence server; refuses.
        /// </summary>
        public Refusal Connect(bool isServer)
        {
            return Unreachable();
        }

        /// <summary>
        /// Adds the products the activation id entitles to (product, version, expiry, activation
        /// id, state) to products; refuses instead.
        /// </summary>
        public Refusal FindProducts(bool isServer, string activationId, IList<string[]> products)
        {
            return Unreachable();
        }

        public Refusal Activate(bool isServer, IEnumerable<string> activationIds, string userName, string email)
        {
            return Unreachable();
        }

        public Refusal Reactivate(bool isServer, IEnumerable<string> activationIds, string userName, string email)
        {
            return Unreachable();
        }

        public Refusal Deactivate(bool isServer, IEnumerable<string> activationIds)
        {
            return Unreachable();
        }

        /// <summary>
        /// Applies a response file's content to this machine's licences; refuses every one.
        /// </summary>
        public Refusal ProcessResponse(bool isServer, string response)
        {
            return new Refusal(ResponseRejected, "The response was not accepted.");
        }

        /// <summary>
        /// The licences this machine holds, as (product, version, expiry, activation id, state
        /// index: 0 not present, 1 active, 2 returned); there are none.
        /// </summary>
        public IList<string[]> LocalLicenses(bool isServer)
        {
            return new List<string[]>();
        }

        /// <summary>
        /// What this machine holds for the id: 0 nothing, 1 activated, 2 disabled. It holds
        /// nothing.
        /// </summary>
        public int ActivationIdState(bool isServer, string activationId)
        {
            return 0;
        }
    }
}
