/*
 * Writes tab-separated lines: a sortable local timestamp, the operation, Server or Client, the
 * method, the status, the ids and the message, normally through the shared LogInstance.
 */
using System;
using System.IO;

namespace CWWebAPI
{
    /// <summary>
    /// Appends one line per call to the activation log in the user's local application data.
    /// </summary>
    public class Logger
    {
        public static readonly Logger LogInstance = new Logger();
        private readonly string LogFile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "CWWebAPI", "Activation.log");
        private readonly object sync = new object();

        public void WriteLog(string operation, bool isServer, string method, string status, string ids, string message)
        {
            // The lock only serializes writers using the same Logger instance.
            lock (sync)
            {
                // CreateDirectory does nothing when the folder already exists, so the first write
                // creates it and later writes pass through.
                Directory.CreateDirectory(Path.GetDirectoryName(LogFile));
                File.AppendAllText(LogFile, string.Join("\t", DateTime.Now.ToString("s"), operation, isServer ? "Server" : "Client", method, status, ids, message) + Environment.NewLine);
            }
        }
    }
}
