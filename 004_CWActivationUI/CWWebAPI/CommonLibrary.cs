using System;
using System.Collections.Generic;
using System.IO;
using System.Xml.Linq;
using CWWebAPI.Model;
using LicensingStandIn;

namespace CWWebAPI
{
    /// <summary>
    /// Calls on this machine's licences: their states and list, the offline request files and the
    /// response files.
    /// </summary>
    public class CommonLibrary
    {
        /// <summary>ErrorCode 11111: error in file handling.</summary>
        public const int FileError = 11111;
        private readonly LicenseServer engine = new LicenseServer();

        /// <summary>
        /// 0 nothing held for the id, 1 already activated on this machine, 2 disabled.
        /// </summary>
        public int GetActivationIDState(bool isServer, string activationId)
        {
            return engine.ActivationIdState(isServer, activationId);
        }

        /// <summary>
        /// Fills the product with this machine's licences, their state written as the given texts
        /// (0 not present, 1 active, 2 returned).
        /// </summary>
        public void getAllActiveProducts(bool isServer, ref Product product, State state, string[] strStates)
        {
            foreach (string[] licence in engine.LocalLicenses(isServer))
            {
                product.dt.Rows.Add(licence[0], licence[1], licence[2], licence[3], strStates[int.Parse(licence[4])]);
                product.ActivationIds.Add(licence[3]);
            }
        }

        /// <summary>
        /// Applies a response file: SUCCESS and 0, or ERROR and the refusal's code.
        /// </summary>
        public Tuple<APISTATUS, int> ProcessResponse(bool isServer, string responseFilePath, string productName)
        {
            Refusal refusal = engine.ProcessResponse(isServer, File.ReadAllText(responseFilePath));
            if (refusal != null)
                return Tuple.Create(APISTATUS.ERROR, refusal.Code);
            return Tuple.Create(APISTATUS.SUCCESS, 0);
        }

        public Tuple<string, int> ManualCompositeActivation(bool isServer, List<string> activationIds, string userName, string email)
        {
            return WriteRequest("Activation", isServer, activationIds, userName, email);
        }

        public Tuple<string, int> ManualCompositeDeactivation(bool isServer, List<string> activationIds, string userName, string email)
        {
            return WriteRequest("Deactivation", isServer, activationIds, userName, email);
        }

        public Tuple<string, int> ManualReactivation(bool isServer, List<string> activationIds, string userName, string email)
        {
            return WriteRequest("Reactivation", isServer, activationIds, userName, email);
        }

        /// <summary>
        /// Writes the offline request (for example ActivationRequest.xml) to the user's documents
        /// for upload to the licence portal: its path and 0, or no path and FileError.
        /// </summary>
        private Tuple<string, int> WriteRequest(string type, bool isServer, List<string> activationIds, string userName, string email)
        {
            string path = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), type + "Request.xml");
            XElement request = new XElement(type + "Request",
                new XAttribute("server", isServer),
                new XElement("UserName", userName),
                new XElement("Email", email),
                new XElement("Machine", Environment.MachineName));
            activationIds.ForEach(id => request.Add(new XElement("ActivationId", id)));
            try
            {
                request.Save(path);
            }
            catch (Exception ex) when (ex is IOException || ex is UnauthorizedAccessException)
            {
                return Tuple.Create<string, int>(null, FileError);
            }
            return Tuple.Create(path, 0);
        }
    }

    /// <summary>
    /// Records in the current user's registry when the named product was last activated.
    /// </summary>
    public class RegistryUpdate
    {
        public void UpdateRegistry(bool isServer, string productName)
        {
            using (Microsoft.Win32.RegistryKey key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(@"Software\" + productName))
            {
                key.SetValue(isServer ? "LastServerActivationDone" : "LastClientActivationDone", DateTime.Now.ToString("yyyy-MM-dd"));
            }
        }
    }
}
