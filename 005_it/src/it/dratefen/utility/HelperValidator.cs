using System;
using System.Net;
using System.Net.NetworkInformation;
using System.Text.RegularExpressions;
using System.Windows.Forms;


namespace it.dratefen.utility
{
    /// <summary>
    /// Helper validation for data
    /// </summary>
    public class HelperValidator
    {
        /// <summary>
        /// Verify if name is a valid HostName
        /// </summary>
        /// <param name="name"></param>
        /// <returns></returns>
        public static bool IsValidHostName(string name)
        {
            Uri outUri;
            return Uri.TryCreate(string.Format("https://{0}/", name), UriKind.Absolute, out outUri)
                && outUri.Scheme == Uri.UriSchemeHttps;
        }
        /// <summary>
        /// Verify if name is valid
        /// </summary>
        /// <param name="name"></param>
        /// <returns></returns>
        public static bool IsValidString(string name)
        {
            // False only for null or empty. Whitespace-only strings pass.
            return (name != null && name != "" && name != String.Empty) ? true : false;
        }
        /// <summary>
        /// Verify if IP address is valid
        /// </summary>
        /// <param name="addr"></param>
        /// <returns></returns>
        public static bool IsValidIp(string addr)
        {
            if (String.IsNullOrEmpty(addr))
            {
                return false;
            }
            // TryParse also accepts IPv6 and short IPv4 forms, for example "1" as 0.0.0.1.
            return IPAddress.TryParse(addr, out _);
        }
        /// <summary>
        /// Verify if name is AlphaNumeric
        /// </summary>
        /// <param name="data"></param>
        /// <param name="len"></param>
        /// <returns></returns>
        public static bool isValidAlphaNum(string data, int len = -1)
        {
            if (data == null)
            {
                return false;
            }
            // '*' lets the empty string match. len -1 means no length limit.
            Regex r = new Regex("^[a-zA-Z0-9_\\-]*$");
            return r.IsMatch(data) && (len == -1 || data.Length <= len);
        }
        /// <summary>
        /// Verify if name is AlphaNumeric or if contains a "." dot
        /// </summary>
        /// <param name="data"></param>
        /// <param name="len"></param>
        /// <returns></returns>
        public static bool isValidDottedAlphaNum(string data, int len = -1)
        {
            if (data == null)
            {
                return false;
            }
            Regex r = new Regex("^[a-zA-Z0-9_\\-\\.]*$");
            return r.IsMatch(data) && (len == -1 || data.Length <= len);
        }
        /// <summary>
        /// Convert a string value to int
        /// </summary>
        /// <param name="value"></param>
        /// <returns></returns>
        public static string StringToInt(string value)
        {
            try
            {
                // Null gives "0". Non-integer text such as "12.5", or values outside the int
                // range, give "N/A". Surrounding spaces are allowed, so " 42 " gives "42".
                return Convert.ToInt32(value).ToString();

            }
            catch
            {
                return "N/A";
            }
        }
        /// <summary>
        /// Verify if are same network
        /// </summary>
        /// <param name="firstIP"></param>
        /// <param name="subNet"></param>
        /// <param name="secondIP"></param>
        /// <returns></returns>
        public static bool CheckSameNetwork(string firstIP, string subNet, string secondIP)
        {
            uint mask = ConvertIPToUint(subNet);
            uint ipAdd1 = ConvertIPToUint(firstIP);
            uint ipAdd2 = ConvertIPToUint(secondIP);

            uint ip1Result = ipAdd1 & mask;
            uint ip2Result = ipAdd2 & mask;

            if (ip1Result == ip2Result) return true;
            else return false;
        }
        /// <summary>
        /// Verify if IP is compatible with net interface IP
        /// </summary>
        /// <param name="device_ip"></param>
        /// <returns></returns>
        public static String ISCompatibleIP(string device_ip)
        {
            // Null or empty input returns null. Input that is not an IP throws when the networks
            // are compared.
            if (device_ip != "" && device_ip != null)
            {
                
                foreach (NetworkInterface item in NetworkInterface.GetAllNetworkInterfaces())
                {
                    if (item.OperationalStatus == OperationalStatus.Up)
                    {
                        foreach (UnicastIPAddressInformation ip in item.GetIPProperties().UnicastAddresses)
                        {
                            // Only IPv4 addresses that report a mask can be compared.
                            if (ip.Address.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork && ip.IPv4Mask != null)
                            {
                                string ipv4 = ip.Address.ToString();
                                string Mask = ip.IPv4Mask.ToString();

                                if (CheckSameNetwork(ipv4, Mask, device_ip))
                                {
                                    // The first matching interface wins, returned as "description
                                    // [mask]".
                                    return string.Format("{0} [{1}]", item.Description, Mask);
                                }
                            }
                        }
                    }
                }
            }
            return null;
        }
        /// <summary>
        /// Convert IP string to uint
        /// </summary>
        /// <param name="ipAddress"></param>
        /// <returns></returns>
        private static uint ConvertIPToUint(string ipAddress)
        {
            byte[] bytes = IPAddress.Parse(ipAddress).GetAddressBytes();
            // The first octet goes into the low byte. The order does not matter here, because the
            // value is only ANDed and compared. Only the first four bytes are read.
            return ((uint)bytes[3] << 24)
            + ((uint)bytes[2] << 16)
            + ((uint)bytes[1] << 8)
            + ((uint)bytes[0]);
        }
        /// <summary>
        /// Verify if is a valid Email address
        /// </summary>
        /// <param name="email"></param>
        /// <returns></returns>
        public static bool IsValidEmail(string email)
        {
            try
            {
                var addr = new System.Net.Mail.MailAddress(email);
                return addr.Address == email;
            }
            catch
            {
                return false;
            }
        }
    }
}
