/*
 * Fetches an XML description of the latest release and extracts its version and download address
 * with XPath. Run records the outcome in its properties. Error is reset at the start and set by
 * any exception; in that case Version and DownloadUrl keep their previous values.
 */
namespace it.dratefen.updater
{
    using System;
    using System.Net;
    using System.Xml;

    class UpdaterCheck
    {

        private WebClient webClient;
        public Version Version { get; set; }
        public bool Error { get; set; }
        public string Exe { get; set; }
        public string DownloadUrl { get; set; }

        public UpdaterCheck()
        {
            webClient = new WebClient();
        }

        public void Run(string url,string section_ver,string section_url,string exe_name)
        {
            try
            {
                this.Error = false;

                webClient.DownloadString(url);
                
                XmlTextReader reader = new XmlTextReader(url);
                // DTDs in the remote document are ignored rather than processed.
                reader.DtdProcessing = DtdProcessing.Ignore;

                XmlDocument xml = new XmlDocument();
                xml.Load(reader);

                string ver_value = xml.SelectSingleNode(section_ver).InnerText;
                DownloadUrl = xml.SelectSingleNode(section_url).InnerText;

     

                // "4.2.1.0" (dotted) or a prefix letter and four digits, "v4210".
                Version = ver_value.Contains(".") ? new Version(ver_value) :
                    new Version(
                        Convert.ToInt32(ver_value.Substring(1, 1)),
                        Convert.ToInt32(ver_value.Substring(2, 1)),
                        Convert.ToInt32(ver_value.Substring(3, 1)),
                        Convert.ToInt32(ver_value.Substring(4, 1))
                    );

                reader.Close();
            }
            catch
            {
                this.Error = true;
            }
        }



    }
}
