using System.Linq;
using System.Net.NetworkInformation;

namespace CWWebAPI.FLexNetLib
{
    /// <summary>
    /// NOT_CONNECTED: no network interface is up; LAN: one is up but none has a gateway out;
    /// INTERNET (also called CONNECTED): one is up with a gateway.
    /// </summary>
    public enum CONNETIONSTATE
    {
        NOT_CONNECTED,
        CONNETIONSTATE_LAN,
        CONNETIONSTATE_INTERNET,
        CONNECTED = CONNETIONSTATE_INTERNET,
    }

    public static class NetworkConnection
    {
        /// <summary>
        /// Checks this machine's network interfaces, loopback and tunnels left out.
        /// </summary>
        public static CONNETIONSTATE CheckNetwork()
        {
            var up = NetworkInterface.GetAllNetworkInterfaces().Where(n => n.OperationalStatus == OperationalStatus.Up
                && n.NetworkInterfaceType != NetworkInterfaceType.Loopback && n.NetworkInterfaceType != NetworkInterfaceType.Tunnel).ToList();
            if (up.Count == 0)
                return CONNETIONSTATE.NOT_CONNECTED;
            if (up.Any(n => n.GetIPProperties().GatewayAddresses.Count > 0))
                return CONNETIONSTATE.CONNETIONSTATE_INTERNET;
            return CONNETIONSTATE.CONNETIONSTATE_LAN;
        }
    }
}
