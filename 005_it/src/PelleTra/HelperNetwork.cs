/*
 * Network helpers that work on IPv4 addresses held as dotted strings. NetworkInterfacesIpList
 * gathers the addresses of the adapters that are up. ExitIP and ISCompatibleIP both search that
 * list: ExitIP matches it against the first hop reported by Tracert, and ISCompatibleIP uses the
 * subnet test in CheckSameNetwork. Tracert is a lazy iterator that pings with a rising TTL, so its
 * work and its argument checks happen only while the caller enumerates it. IsPrivate and CountBit
 * parse the dotted text directly.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Linq;
using System.Net;
using System.Net.NetworkInformation;
using System.Net.Sockets;

namespace PelleTra
{
    /// <summary>
    /// One IPv4 address of a local adapter, as filled in by NetworkInterfacesIpList; every field is
    /// text, and Bitmask holds the prefix length, such as "24".
    /// </summary>
    public class IPAddr
    {
        public string IP { get; set; }
        public string Netmask { get; set; }
        public string Bitmask { get; set; }
        public string Description { get; set; }
    }

    /// <summary>
    /// Stateless static helpers; each call queries the adapters or the network afresh and nothing
    /// is cached.
    /// </summary>
    public class HelperNetwork
    {
        /// <summary>
        /// Dato un host ritorna l'IP dell'interfaccia locale che coincide con il primo hop verso l'host
        /// </summary>
        /// <param name="host">IP dell'host da raggiungere</param>
        /// <returns>Null o IP dell'interfaccia locale</returns>
        public static IPAddr ExitIP(string host)
        {
            // Stays null if Tracert yields no hop 1. A hop with no reply gives "N/A", which no
            // adapter address equals, so both cases end in a null return.
            string inetIp = null;

            // Up to 10 probes with a 1 ms timeout. The loop enumerates every hop until a reply
            // succeeds or the TTL passes 10, though only the hop with TTL 1 is kept. An invalid
            // host throws ArgumentException here, on the first enumeration step.
            foreach (TracertEntry entry in Tracert(host, 10, 1))
            {
                if (entry.HopID == 1)
                {
                    inetIp = entry.Address;
                }
            }

            // The first adapter address whose text exactly equals the hop-1 address is returned.
            foreach (IPAddr ip in NetworkInterfacesIpList())
            {
                if (ip.IP == inetIp)
                {
                    return ip;
                }
            }

            return null;
        }

        /// <summary>
        /// Data l'IP di un device ritorna l'indirizzo IP con cui è possibiel comunicarci,
        /// 
        /// Es. 192.168.2.80 verrà ritornato l'IP 192.168.2.60 [255.255.255.0] (con mask)
        /// </summary>
        /// <param name="device_ip">IP del device</param>
        /// <returns>IP o NULL</returns>
        public static string ISCompatibleIP(string device_ip)
        {
            // Null or empty input returns null without querying the adapters.
            if (device_ip != "" && device_ip != null)
            {
                foreach (IPAddr ip in NetworkInterfacesIpList())
                {
                    if (HelperNetwork.CheckSameNetwork(ip.IP, ip.Netmask, device_ip))
                    {
                        return string.Format("{0} [{1}]", ip.IP, ip.Netmask);
                    }
                }
            }

            return null;
        }

        /// <summary>
        /// Da IP ad UINT32
        /// </summary>
        /// <param name="ipAddress">IP Address</param>
        /// <returns>UINT32 value</returns>
        private static uint ConvertIPToUint(string ipAddress)
        {
            // IPAddress.Parse throws FormatException on text it cannot parse; for an IPv6 string
            // only the first four of the 16 bytes are used below.
            byte[] addressBytes = IPAddress.Parse(ipAddress).GetAddressBytes();
            return (((((uint)addressBytes[3]) << 24) + (((uint)addressBytes[2]) << 16)) + (((uint)addressBytes[1]) << 8)) + ((uint)addressBytes[0]);
        }

        /// <summary>
        /// 
        /// Controlla se due indirizzi IP sono nella stessa subnet
        /// 
        /// Es.
        /// 
        /// 192.168.0.1 [255.255.255.0] e 192.168.0.2 sono nella stessa subnet
        /// 192.168.0.1 [255.255.192.0] e 192.168.64.2 non sono nella stessa subnet
        /// 
        /// </summary>
        /// <param name="firstIP">IP</param>
        /// <param name="subNet">Subnet</param>
        /// <param name="secondIP">IP da confrontare</param>
        public static bool CheckSameNetwork(string firstIP, string subNet, string secondIP)
        {
            // The mask goes through the same conversion as the addresses, so any dotted mask is
            // accepted, contiguous or not.
            uint mask = ConvertIPToUint(subNet);
            uint ip1 = ConvertIPToUint(firstIP);
            uint ip2 = ConvertIPToUint(secondIP);

            uint ipPart1 = (ip1 & mask);
            uint ipPart2 = (ip2 & mask);

            if (ipPart1 == ipPart2)
            {
                return true;
            }

            return false;
        }

        /// <summary>
        /// Produce un elenco dei indirizzi IPv4 delle interfacce attive
        /// </summary>
        public static List<IPAddr> NetworkInterfacesIpList()
        {
            // The returned list is empty when no adapter is up or none carries an IPv4 address.
            List<IPAddr> l = new List<IPAddr>();

            foreach (NetworkInterface adapter in NetworkInterface.GetAllNetworkInterfaces())
            {
                // Adapters that are not Up are skipped entirely.
                if (adapter.OperationalStatus == OperationalStatus.Up)
                {
                    IPInterfaceProperties properties = adapter.GetIPProperties();

                    foreach (UnicastIPAddressInformation ip in properties.UnicastAddresses)
                    {
                        // Only IPv4 entries are kept; IPv6 unicast addresses on the same adapter
                        // are ignored.
                        if (ip.Address.AddressFamily == AddressFamily.InterNetwork)
                        {
                            // An entry needs a mask for the subnet test. Loopback is excluded by
                            // exact text, so other 127.x addresses pass.
                            if (ip.IPv4Mask != null && ip.Address.ToString() != "127.0.0.1")
                            {
                                l.Add(
                                    new IPAddr()
                                    {
                                        IP = ip.Address.ToString(),
                                        Netmask = ip.IPv4Mask.ToString(),
                                        Bitmask = CountBit(ip.IPv4Mask.ToString()).ToString(),
                                        Description = adapter.Description
                                    }
                                );

                            }
                        }
                    }
                }
            }

            return l;
        }

        /// <summary>
        /// Controlla se l'ip danto è privato o meno
        /// </summary>
        /// <param name="ipAddress">IP</param>
        /// <returns>true o false</returns>
        public static bool IsPrivate(string ipAddress)
        {
            // Splits on dots and drops empty pieces, so "10..0.1" yields three parts. A
            // non-numeric piece throws FormatException. A single part throws only when it is 192
            // or 172, since only then is the second part read.
            int[] ipParts = ipAddress.Split(new String[] { "." }, StringSplitOptions.RemoveEmptyEntries).Select(s => int.Parse(s)).ToArray();

            if (ipParts[0] == 10 || ipParts[0] == 192 && ipParts[1] == 168 || ipParts[0] == 172 && (ipParts[1] >= 16 && ipParts[1] <= 31))
            {
                return true;
            }

            return false;
        }

        #region Tracert

        /// <summary>
        /// Simple Tracert
        /// </summary>
        /// <param name="ipAddress">IP</param>
        /// <param name="maxHops">Hops</param>
        /// <param name="timeout">Timeout</param>
        public static IEnumerable<TracertEntry> Tracert(string ipAddress, int maxHops, int timeout)
        {
            IPAddress ip;

            // Because the method is an iterator, these checks run only when enumeration begins,
            // not when Tracert is called.
            if (!IPAddress.TryParse(ipAddress, out ip))
            {
                throw new ArgumentException(String.Format("{0} is not a valid IP address.", ipAddress));
            }

            if (maxHops < 1)
            {
                throw new ArgumentException("Max hops can't be lower than 1.");
            }

            if (timeout < 1)
            {
                throw new ArgumentException("Timeout value must be higher than 0.");
            }

            Ping pinger = new Ping();
            // TTL starts at 1, so the first probe expires at the first hop; true sets the
            // don't-fragment flag.
            PingOptions pingerOptions = new PingOptions(1, true);
            Stopwatch sw = new Stopwatch();
            PingReply reply;

            // The do-while sends at least one probe. The loop stops after a Success reply or once
            // the TTL passes maxHops, so maxHops 3 yields at most hops 1, 2 and 3.
            do
            {
                sw.Start();
                // One-byte payload; timeout is in milliseconds.
                reply = pinger.Send(ip, timeout, new Byte[1], pingerOptions);
                sw.Stop();
                string hostname = String.Empty;
                // A reverse lookup runs only when some host answered. A failed lookup leaves the
                // hostname empty instead of ending the trace.
                if (reply.Address != null)
                    try
                    {
                        hostname = Dns.GetHostByAddress(reply.Address).HostName;
                    }
                    catch (SocketException) { }

                // HopID is the TTL used for this probe, read before the increment below.
                yield return new TracertEntry
                {
                    HopID = pingerOptions.Ttl,
                    Address = (reply.Address == null ? "N/A" : reply.Address.ToString()),
                    Hostname = hostname,
                    ReplyTime = sw.ElapsedMilliseconds,
                    ReplyStatus = reply.Status
                };

                // The next probe goes one hop further. Reset is needed because Start on a stopped
                // Stopwatch adds to the previous elapsed time.
                pingerOptions.Ttl++;
                sw.Reset();
            }
            while (reply.Status != IPStatus.Success && pingerOptions.Ttl <= maxHops);
        }
        #endregion

        /// <summary>
        /// Dato una subnet danto in formato IPv4 ritorna il conteggio dei bit
        /// </summary>
        /// <param name="mask">IPv4</param>
        /// <returns>Bitcount</returns>
        public static uint CountBit(string mask)
        {
            uint ones = 0;

            Array.ForEach(mask.Split(new char[]{'.'}), (s) =>
            {
                // Convert.ToString(n, 2) gives binary text, e.g. 192 becomes "11000000" with two
                // ones. A non-numeric octet throws FormatException.
                Array.ForEach(Convert.ToString(int.Parse(s), 2).Where(c => c == '1').ToArray(), (k) =>
                {
                    ones++;
                });
            });

            return ones;
        }

    }
}
