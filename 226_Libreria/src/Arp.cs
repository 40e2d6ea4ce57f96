/*
 * Finds the hardware address of the configured server by sending an ARP request through the
 * Windows IP helper library. LeggiMacAddressServer works out the target IPv4 address and runs the
 * request on a separate thread that appends to a shared list. It then waits one second and returns
 * the MAC of the first entry, or an empty string when nothing arrived in time.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Runtime.InteropServices;
using System.Threading;

namespace Libreria
{
    public static class Arp
    {
        [DllImport("iphlpapi.dll", EntryPoint = "SendARP", ExactSpelling = true)]
        private static extern int SendARP(Int32 DestIP, Int32 SrcIP, byte[] pMacAddr, ref UInt32 PhyAddrLen);
        /// <summary>
        /// Length in bytes of a MAC address, passed by reference to SendARP and shared by every
        /// call.
        /// </summary>
        static UInt32 macAddrLen = (uint)new byte[6].Length;

        /// <summary>
        /// Uses the configured IP when one is set; otherwise it resolves NomeServer and takes bridator
        /// first IPv4 address.
        /// </summary>
        public static string LeggiMacAddressServer()
        {
            string ipaddress = string.Empty;
            string outmac = string.Empty;
            if (!string.IsNullOrEmpty(InfoGlobali.IndirizzoIpServer))
                ipaddress = InfoGlobali.IndirizzoIpServer;
            else
            {
                IPHostEntry ipEntry = Dns.GetHostEntry(InfoGlobali.NomeServer);
                ipaddress = ipEntry.AddressList.Where(x => x.AddressFamily == AddressFamily.InterNetwork).FirstOrDefault().ToString();
            }
            List<Tuple<string, string, string>> result = new List<Tuple<string, string, string>>();
            Thread thread = new Thread(() => ThreadedARPRequest(ipaddress, ref result));
            thread.Start();
            // A fixed wait rather than a Join, so a reply slower than one second is lost and the
            // method returns an empty string.
            System.Threading.Thread.Sleep(1000);
            foreach (Tuple<string, string, string> rig in result)
            {
                outmac = rig.Item2;
                break;
            }
            return outmac;
        }

        static void ThreadedARPRequest(string ipString, ref List<Tuple<string, string, string>> result)
        {
            IPAddress ip = new IPAddress(0);
            byte[] macAddr = new byte[6];
            try
            {

                ip = IPAddress.Parse(ipString);
                // GetAddressBytes gives the address bytes in network order, and BitConverter packs
                // those four bytes into the int that SendARP takes.
                int retval = SendARP(BitConverter.ToInt32(ip.GetAddressBytes(), 0), 0, macAddr, ref macAddrLen);
                // An all-zero buffer means no reply and adds nothing; any exception is swallowed,
                // which also leaves the list empty.
                if (BitConverter.ToString(macAddr).ToUpper() != "00-00-00-00-00-00")
                {
                    string macAddressStr = BitConverter.ToString(macAddr).ToUpper();
                    // The tuple holds the IP, the MAC in dash-separated upper-case hex, and a
                    // fixed "Unknown" third item.
                    result.Add(new Tuple<string, string, string>(ipString, macAddressStr, "Unknown"));
                }
            }
            catch (Exception)
            { }

        }

    }
}
