/*
 * Static key/value settings store persisted as one XML file, plus helpers that switch the thread
 * culture between Italian and English. Configure must run first: it fixes the root element name
 * and the file path under a chosen special folder, creates the folder, and loads the file if
 * present. Until then _filename is empty, Exists is false and Write has no path. Values live as
 * text in the shared _content dictionary. Store and Read work on it in memory, typed overloads
 * convert through Convert, and only Write, or a Store with write set, saves to disk.
 */
using System;
using System.Xml;
using System.IO;
using System.Reflection;
using System.Collections.Generic;
using System.Threading;
using System.ComponentModel;
using System.Globalization;

namespace PelleTra
{
    /// <summary>
    /// All members are static, so the whole process shares one settings file and one dictionary.
    /// </summary>
    public class WorksapceBase
    {
        /// <summary>
        /// Checks the disk, not memory, so it is true only once the file exists there.
        /// </summary>
        public static bool Exists
        {
            get
            {
                return File.Exists(_filename);
            }
        }

        #region Supporto alle culture Italiano Inglese
        private const string eng = "en";
        private const string ita = "it";

        private const string eng_code = "en-GB";
        private const string ita_code = "it-IT";

        /// <summary>
        /// Built from the neutral name "en", not from eng_code; CreateSpecificCulture picks a
        /// specific culture for it.
        /// </summary>
        public static CultureInfo EngCulture
        {
            get
            {
                return CultureInfo.CreateSpecificCulture(eng);
            }
        }

        public static CultureInfo ItaCulture
        {
            get
            {
                return CultureInfo.CreateSpecificCulture(ita);
            }
        }

        /// <summary>
        /// Reflects whatever culture was last set on the calling thread, for example by
        /// SetCurlture.
        /// </summary>
        public static CultureInfo Culture
        {
            get
            {
                return Thread.CurrentThread.CurrentCulture;
            }
        }
        #endregion

        #region Memory Location
        static string _folder = "";
        static string _filename = "";
        static string _root = "";
        static int _version = 0;
        /// <summary>
        /// Written as the Date attribute; Configure sets it to now and Load replaces it with the
        /// file's value.
        /// </summary>
        static DateTime _date = DateTime.Now;

        /// <summary>
        /// Keys are compared with the default case-sensitive string comparer.
        /// </summary>
        static Dictionary<string, string> _content = new Dictionary<string, string>();
        #endregion

        #region Workspace Configure
        /// <summary>
        /// Call once at startup, before any Store, Read or Write. The Version argument survives
        /// only if no file is loaded, because Load overwrites it from the file.
        /// </summary>
        public static void Configure(WorkspaceDirectory Dir, string SubFolder, string Root, int Version, string FileName = "Workspace.xml")
        {
            _root = Root;
       
            _version = Version;
            _date = DateTime.Now;

            // An unknown Dir yields an empty base, so SubFolder becomes a path relative to the
            // working directory.
            _folder = Path.Combine(Folder(Dir), SubFolder);
            _filename = Path.Combine(_folder, FileName);

            // Creates intermediate directories too; without it, Save in Write would fail on a
            // missing folder.
            if (!Directory.Exists(_folder))
            {
                Directory.CreateDirectory(_folder);
            }

            if (Exists)
            {
                Load();
            }
        }
        #endregion

        #region Caricamento/scaricamento
        //XMLNode(options)/Node(name,type)/Value

        public static void Load()
        {
            XmlDocument xDoc = new XmlDocument();
            // Throws if the file is missing or is not well-formed XML; nothing is caught here.
            xDoc.Load(_filename);

            // Selects the root element by name. If the file's root has another name, options is
            // null and LoadAttribute falls back to the defaults.
            XmlNode options = xDoc.SelectSingleNode(_root);

            // Convert.ToInt16 throws on a value above 32767, and that exception is not caught.
            _version = Convert.ToInt16(LoadAttribute(options, "Version", _version));
            _date = Convert.ToDateTime(LoadAttribute(options, "Date", DateTime.Now));

            // Cleared before reloading so keys absent from the file do not survive in memory.
            _content.Clear();

            foreach (XmlNode xNode in xDoc.SelectNodes(String.Format("{0}/Value", _root)))
            {
                // A duplicate Name makes Add throw ArgumentException, and a Value element without
                // a Name attribute throws NullReferenceException; either leaves the dictionary
                // partly filled.
                _content.Add(xNode.Attributes["Name"].Value, xNode.InnerText);
            }
        }

        /// <summary>
        /// Returns Node[Name].Value, or Default on any exception, such as a null Node or no
        /// matching child.
        /// </summary>
        static object LoadAttribute(XmlNode Node, string Name, object Default)
        {
            try
            {
                return Node[Name].Value;
            }
            catch
            {
                return Default;
            }
        }

        /// <summary>
        /// Rebuilds the whole document from _content on every call, so the file mirrors memory and
        /// anything else it held is dropped. Needs Configure first for _root and _filename.
        /// </summary>
        public static void Write()
        {
            XmlDocument xNew = new XmlDocument();
            XmlElement xNode = xNew.CreateElement(_root);

            foreach (string key in _content.Keys)
            {
                XmlElement xValue = xNew.CreateElement("Value");

                XmlAttribute attrName = xNew.CreateAttribute("Name");
                attrName.Value = key;

                xValue.Attributes.Append(attrName);
                xValue.InnerText = _content[key];

                xNode.AppendChild(xValue);
            }

            XmlAttribute attrVersion = xNew.CreateAttribute("Version");
            XmlAttribute attrDate = xNew.CreateAttribute("Date");

            attrVersion.Value = Convert.ToString(_version);
            // Convert.ToString formats with the current thread culture, so the saved date text,
            // like stored doubles and dates, follows the culture in force when it was written.
            attrDate.Value = Convert.ToString(_date);

            xNode.Attributes.Append(attrVersion);
            xNode.Attributes.Append(attrDate);

            xNew.AppendChild(xNode);
            xNew.Save(_filename);
        }
        #endregion

        #region Internal Works
        /// <summary>
        /// Maps the enum to a base directory; PWD means the folder of the entry assembly's file.
        /// </summary>
        private static string Folder(WorkspaceDirectory Dir)
        {
            switch (Dir)
            {
                case WorkspaceDirectory.Desktop:
                    return Environment.GetFolderPath(Environment.SpecialFolder.Desktop);
                case WorkspaceDirectory.Documents:
                    return Environment.GetFolderPath(Environment.SpecialFolder.Personal);
                case WorkspaceDirectory.PWD:
                    return Path.GetDirectoryName(Assembly.GetEntryAssembly().Location);
                case WorkspaceDirectory.CommonDocuments:
                    return Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments);
            }

            return String.Empty;
        }

        public static string Version
        {
            get
            {
                Version v = Assembly.GetExecutingAssembly().GetName().Version;

                return String.Format("{0}.{1}.{2}.{3}",v.Major,v.Minor,v.Build,v.Revision);
            }
        }

        private static XmlDocument XMLDocument()
        {
            return new XmlDocument();
        }
        #endregion

        #region Store/retrive
        /// <summary>
        /// Memorizza un valore
        /// </summary>
        /// <param name="Key">Chiave</param>
        /// <param name="Value">Valore</param>
        /// <param name="write">true,false per eseguire un im,bottamento automatico delle preferenze (Default: false)</param>
        public static void Store(string Key, string Value, bool write = false)
        {
            // Insert or overwrite; with write true, the whole file is rewritten on each call.
            if (_content.ContainsKey(Key))
            {
                _content[Key] = Value;
            }
            else
            {
                _content.Add(Key, Value);
            }

            if (write)
            {
                Write();
            }
        }
        /// <summary>
        /// Legge un valore
        /// </summary>
        /// <param name="Key">Chiave</param>
        /// <returns>Valore o null</returns>
        public static string Read(string Key)
        {
            // Missing keys give null, which the typed readers treat as absent.
            if (_content.ContainsKey(Key))
            {
                return _content[Key];
            }

            return null;
        }
        #endregion

        #region Smart Store/Retrive
        /// <summary>
        /// Memorizza un valore
        /// </summary>
        /// <param name="Key">Chiave</param>
        /// <param name="Value">Valore</param>
        /// <param name="write">true,false per eseguire un im,bottamento automatico delle preferenze (Default: false)</param>
        public static void Store(string Key,Int32 Value, bool write = false)
        {
            // Numbers and dates become text in the current culture; reading them back under
            // another culture can fail and return the default.
            Store(Key, Convert.ToString(Value), write);
        }


        public static void Store(string Key, double Value, bool write = false)
        {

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

        /// <summary>
        /// Null or unparsable text returns Default: "12" gives 12, while "abc" gives Default.
        /// </summary>
        public static int ReadInt(string Key, int Default = 0)
        {
            try
            {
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

        public static double ReadDouble(string Key, double Default = 0)
        {
            try
            {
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

        /// <summary>
        /// Text that is not a form of "True" or "False" makes Convert throw, and Default is
        /// returned.
        /// </summary>
        public static bool ReadBool(string Key, bool Default = false)
        {
            try
            {
                return Convert.ToBoolean(Read(Key));
            }
            catch
            {
                return Default;
            }
        }
        
        /// <summary>
        /// Returns DateTime.Now whenever the stored text cannot be converted.
        /// </summary>
        public static DateTime ReadDateTime(string Key)
        {
            try
            {
                return Convert.ToDateTime(Read(Key));
            }
            catch
            {
                return DateTime.Now;
            }
        }
        #endregion

        #region Language Support
        /// <summary>
        /// True only when the stored code is exactly "en-GB"; any other value, or none, counts as
        /// not English.
        /// </summary>
        public static bool IsEnglish
        {
            get
            {
                return Read("Language") == eng_code;
            }
        }

        /// <summary>
        /// Saves at once; the thread culture changes only at the next SetCurlture call.
        /// </summary>
        public static void SwitchITA()
        {
            Store("Language", ita_code, true);
        }

        public static void SwitchENG()
        {
            Store("Language", eng_code, true);
        }

        /// <summary>
        /// Skipped at design time. Exists checks the file but IsEnglish reads memory, so Configure
        /// must have loaded the file for the saved choice to apply. With no file, the culture is
        /// English.
        /// </summary>
        public static void SetCurlture()
        {
            if (LicenseManager.UsageMode == LicenseUsageMode.Designtime)
            {
                return;
            }

            if (WorksapceBase.Exists)
            {
                if (WorksapceBase.IsEnglish)
                {

                    Thread.CurrentThread.CurrentCulture = WorksapceBase.EngCulture;
                    Thread.CurrentThread.CurrentUICulture = WorksapceBase.EngCulture;
                }
                else
                {
                    Thread.CurrentThread.CurrentCulture = WorksapceBase.ItaCulture;
                    Thread.CurrentThread.CurrentUICulture = WorksapceBase.ItaCulture;
                }
            }
            else
            {
                Thread.CurrentThread.CurrentCulture = WorksapceBase.EngCulture;
                Thread.CurrentThread.CurrentUICulture = WorksapceBase.EngCulture;
            }
        }
        #endregion
    }
}
