using System;
using System.IO;
using System.Xml;
using System.Collections.Generic;

namespace it.dratefen.simpleworkspace
{
    
    /// <summary>
    /// Enumerates options to store/read workspace file,
    /// maybe on Desktop or My Documents or in the working folder
    /// </summary>
    public enum WorkspaceDirectory { Custom = 0, Desktop = 1, Documents = 2, PWD = 3 };
    


    /// <summary>
    /// Class Workspace allow to store/recall values in/from XML file in specified folder.
    /// </summary>
    public class Workspace {
        
        /// <summary>
        /// All state is static, so a process holds one workspace at a time, and each call to
        /// Configure replaces the previous one.
        /// </summary>
        private static string  _folder   = "";
        private static string  _filename = "";
        private static string  _root     = "";
        private static int     _version  =  0;

        private static DateTime _date    = new DateTime();

        private static Dictionary<string, string> _content = new Dictionary<string, string>();

        /// <summary>
        /// Configure the instance, set the working folder and root name
        /// </summary>
        public static void Configure(WorkspaceDirectory Dir, string SubFolder, string Root, int Version, string FileName = "Workspace.xml")
        {
            _root       = Root;
            _version    = Version;
            _date       = DateTime.Now;

            // Custom maps to an empty string, so SubFolder is then taken relative to the current
            // directory.
            _folder     = Path.Combine(Folder(Dir), SubFolder);
            _filename   = Path.Combine(_folder, FileName);

            if (!Directory.Exists(_folder))
                Directory.CreateDirectory(_folder);

            // When the file exists, Load replaces the Version passed in with the one stored in the
            // file, and the date with the stored one.
            if (Exists)
                Load();
        }

        /// <summary>
        /// Check if file xml exists
        /// </summary>
        public static bool Exists { get { return File.Exists(_filename); } }

        /// <summary>
        /// Read the file, clear the content and read all values inside _content.
        /// To be called after Configure function
        /// </summary>
        public static void Load()
        {
            XmlDocument  xmlDoc = new XmlDocument();

            xmlDoc.Load(_filename);
                        
            // If no element matches _root, rootXML is null and LoadAttribute falls back to its
            // defaults. No Value nodes are found in that case.
            XmlNode rootXML = xmlDoc.SelectSingleNode(_root);                        
            
            // The version is parsed as a 16-bit integer, so a stored value outside the Int16 range
            // throws here.
            _version = Convert.ToInt16(LoadAttribute(rootXML, "Version", _version));
            _date = Convert.ToDateTime(LoadAttribute(rootXML, "Date", DateTime.Now));
            
            // Clearing before filling means keys stored in memory but absent from the file are
            // lost.
            _content.Clear();
            
            foreach (XmlNode node in xmlDoc.SelectNodes(String.Format("{0}/Value", _root)) )
            {
                // A Value node without a Name attribute throws here. Two nodes with the same Name
                // make Add throw, which leaves _content partly filled.
                _content.Add(node.Attributes["Name"].Value, node.InnerText);
            }
            
        }

        private static object LoadAttribute(XmlNode Node, string Name, object Default)
        {
            try
            {
                // A null node or a missing attribute throws, and the catch turns that into
                // Default.
                return Node.Attributes[Name].Value;
            }
            catch
            {
                return Default;
            }
        }
        
        /// <summary>
        /// Write all the _content into file, need the root and version value setted
        /// </summary>
        public static void Write()
        {
            XmlDocument xmlDoc = new XmlDocument();
            // CreateElement throws if _root is empty or not a valid XML name, so Configure must
            // run first.
            XmlElement _root_xmlNode = xmlDoc.CreateElement(_root);
            
            foreach (string _value_name in _content.Keys)
            {
                XmlElement _value_xmlNode = xmlDoc.CreateElement("Value");
                XmlAttribute _value_name_xmlAttribute = xmlDoc.CreateAttribute("Name");
                
                _value_name_xmlAttribute.Value = _value_name;
                _value_xmlNode.Attributes.Append(_value_name_xmlAttribute);
                _value_xmlNode.InnerText = _content[_value_name];
                
                _root_xmlNode.AppendChild(_value_xmlNode);
            }
                        
            XmlAttribute _version_xmlAttribute = xmlDoc.CreateAttribute("Version");
            XmlAttribute _date_xmlAttribute = xmlDoc.CreateAttribute("Date");
            _version_xmlAttribute.Value = Convert.ToString(_version);
            // The date is written in the current culture's format, and Load parses it the same
            // way, so the file reads back only under a compatible culture.
            _date_xmlAttribute.Value = Convert.ToString(_date);
            _root_xmlNode.Attributes.Append(_version_xmlAttribute);
            _root_xmlNode.Attributes.Append(_date_xmlAttribute);
            
            xmlDoc.AppendChild(_root_xmlNode);
            // Save replaces the whole file with the current _content.
            xmlDoc.Save(_filename);
        }

        /// <summary>
        /// Gets the path of special folder based on WorkspaceDirectory
        /// </summary>
        private static string Folder(WorkspaceDirectory Dir)
        {
            switch (Dir)
            {
                case WorkspaceDirectory.Desktop:
                    return Environment.GetFolderPath(Environment.SpecialFolder.Desktop);                    
                case WorkspaceDirectory.Documents:
                    return Environment.GetFolderPath(Environment.SpecialFolder.Personal); // Don't use UserProfile

                case WorkspaceDirectory.PWD:
                    return Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly().Location);
                   
                default:
                    return String.Empty;
            }
        }

        /// <summary>
        /// Creates a new XMLDocument instance
        /// </summary>
        private static XmlDocument XMLDocument()
        {
            XmlDocument xmlDoc = new XmlDocument();
            return xmlDoc;
        }

        /// <summary>
        /// Store a string value inside the working content with the key value
        /// if write is set to true, the workspace is immediately stored into file xml
        /// (Root name and version must be already setted)
        /// </summary>
        public static void Store(string Key, string Value, bool write = false)
        {
            if (_content.ContainsKey(Key))
            {
                _content[Key] = Value;               
            }
            else
            {
                _content.Add(Key, Value);
            }
           
            if ( write )
                Write();
        }

        /// <summary>
        /// Search inside _content, if present return the string value of the key, return
        /// null otherwise
        /// </summary>
        public static string Read(string Key)
        {
            if (_content.ContainsKey(Key))
                return _content[Key];
            else
                return null;
        }
        
        /// <summary>
        /// From here up other utilies Store/Read overloaded for different typed value
        /// </summary>
        public static void Store(string Key, int Value, bool write = false)
        {
            Store(Key, Convert.ToString(Value), write);
        }
        public static void Store(string Key, double Value, bool write = false)
        {
            // The number is formatted with the current culture. For example, 1.5 becomes "1,5"
            // under a comma-decimal culture, and ReadDouble must run under the same culture to
            // read it back.
            Store(Key, Convert.ToString(Value), write);
        }
        public static void Store(string Key, bool Value, bool write = false)
        {
            Store(Key, Convert.ToString(Value), write);
        }
        public static void Store(string Key, DateTime Value, bool write = false)
        {
            Store(Key, Convert.ToString(Value), write);
        }

        public static int ReadInt(string Key, int Default = 0)
        {
            try
            {
                // A missing key gives null, and Default is returned then. Default is also returned
                // for text that does not parse or does not fit.
                string text = Read(Key);
                if (text == null)
                    return Default;
                return Convert.ToInt32(text);
            }
            catch
            {
                return Default;
            }
        }
        public static double ReadDouble(string Key, double Default = 0.0)
        {
            try
            {
                // A missing key yields Default as well. Default also applies to unparsable
                // text.
                string text = Read(Key);
                if (text == null)
                    return Default;
                return Convert.ToDouble(text);
            }
            catch
            {
                return Default;
            }  
        }
        public static bool ReadBool(string Key, bool Default = false)
        {
            try
            {
                // A missing key yields false. Text other than "True" or "False", ignoring case,
                // gives Default.
                return  Convert.ToBoolean(Read(Key));
            }
            catch
            {
                return Default;
            }
        }
        public static DateTime ReadDateTime(string Key)
        {
            try
            {
                // A missing key yields DateTime.MinValue. Only unparsable text yields the current
                // time.
                return Convert.ToDateTime(Read(Key));
            }
            catch
            {
                return DateTime.Now;
            }
        }

                
    }
}
