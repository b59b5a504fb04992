/*
 * Reads, edits and writes INI-style text files held in memory as an ordered list of sections, each
 * with an ordered list of name/value pairs. It also converts booleans, integers, decimals and
 * date-times to and from the text stored as values. loadFile merges parsed lines into the current
 * sections, getKey and setKey read or change them, and saveFile writes every section back in
 * insertion order. Section and key lookups are linear scans with case-sensitive string equality.
 */
using System;
using System.IO;
using System.Globalization;
using System.Collections;

namespace ControlliV2
{
    public class clsFileINI
    {

        #region file ini
        /// <summary>
        /// Only the exact upper-case text "TRUE" gives true; "true", "1" or null all give false.
        /// </summary>
        public static Boolean toBool(String s)
        {
            if (s == "TRUE")
                return true;
            else
                return false;
        }
        
        public static String fromBool(Boolean b)
        {
            if (b)
                return "TRUE";
            else
                return "FALSE";
        }

        public static int toInt(String s)
        {
            return int.Parse(s);
        }
        public static String fromInt(int v)
        {
            return String.Format("{0}", v);
        }


        /// <summary>
        /// The current culture's currency decimal separator is turned into "." before parsing with
        /// the invariant culture. With a comma culture, "3,5" becomes "3.5" and parses to 3.5.
        /// </summary>
        public static Decimal toDecimal(String s)
        {
            s = s.Replace(NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator, ".");
            return Decimal.Parse(s, CultureInfo.InvariantCulture);
        }
        /// <summary>
        /// String.Format uses the current culture, so the separator is replaced to store a "." form
        /// that toDecimal reads back. With a comma culture, 3.5 gives "3,5" and then "3.5".
        /// </summary>
        public static String fromDecimal(Decimal v)
        {
            String s;
            s = String.Format("{0}", v);
            s = s.Replace(NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator, ".");
            return s;
        }

        /// <summary>
        /// Fields are read at fixed offsets, so only the 19-character layout written by
        /// fromDateTime works: year at 0, month at 5, day at 8, hour at 11, minute at 14, second at
        /// 17. The characters between them are never checked. A shorter string makes Substring
        /// throw.
        /// </summary>
        public static DateTime toDateTime(String s)
        {
            String sAnno = s.Substring(0, 4);
            String sMese = s.Substring(5, 2);
            String sGiorno = s.Substring(8, 2);

            String sOra = s.Substring(11, 2);
            String sMinuti = s.Substring(14, 2);
            String sSecondi = s.Substring(17, 2);

            return new DateTime(int.Parse(sAnno), int.Parse(sMese), int.Parse(sGiorno),
                int.Parse(sOra), int.Parse(sMinuti), int.Parse(sSecondi));
        }
        /// <summary>
        /// d4 and d2 zero-pad each part so that toDateTime's fixed offsets line up. For example,
        /// year 7 and month 3 give "0007-03-...".
        /// </summary>
        public static String fromDateTime(DateTime dt)
        {
            String strdata = String.Format("{0:d4}-{1:d2}-{2:d2}-{3:d2}-{4:d2}-{5:d2}",
                    dt.Year,
                    dt.Month,
                    dt.Day,
                    dt.Hour,
                    dt.Minute,
                    dt.Second);
            return strdata;
        }

        #region inner class for INI

        public class clsKey
        {
            public String name;
            public String value;

            public clsKey(String keyname, String keyvalue)
            {
                name = keyname;
                value = keyvalue;
            }
        }

        /// <summary>
        /// keys holds clsKey objects in insertion order, and saveFile writes them in that order.
        /// dim is only the initial capacity of the list.
        /// </summary>
        public class clsSection
        {
            public String name;

            public ArrayList keys = null;

            public clsSection(String sname, int dim)
            {
                name = sname;
                keys = new ArrayList(dim);
            }

            public clsKey ricercaKey(String keyname)
            {
                int i;
                i = ricerca(keyname);
                if (i == -1)
                    return null;
                else
                    return (clsKey)keys[i];
            }

            /// <summary>
            /// A key whose name already exists replaces the old entry at the same index, so its
            /// position in the saved file does not change.
            /// </summary>
            public void inserisciKey(clsKey key)
            {
                int i;
                i = ricerca(key.name);
                if (i == -1)
                {
                    keys.Add(key);
                }
                else
                {
                    keys[i] = key;
                }
            }

            /// <summary>
            /// Returns the index of the first key whose name matches exactly, or -1 if there is
            /// none.
            /// </summary>
            private int ricerca(String keyname)
            {
                for (int i = 0; i < keys.Count; i++)
                {
                    clsKey cc;

                    cc = (clsKey)keys[i];
                    if (cc.name == keyname)
                    {
                        return i;
                    }
                }
                return -1;

            }
        }


        #endregion

        /// <summary>
        /// Sections in the order they were first seen or created, and saveFile writes them in this
        /// order.
        /// </summary>
        ArrayList sections = new ArrayList();

        private clsSection ricercaSezione(String sname)
        {
            for (int i = 0; i < sections.Count; i++)
            {
                clsSection ss;

                ss = (clsSection)sections[i];
                if (ss.name == sname)
                {
                    return ss;
                }
            }
            return null;
        }

        /// <summary>
        /// Existing sections are not cleared, so loading adds to or overwrites what is already in
        /// memory. Returns false on any exception, such as a missing file, and keeps whatever was
        /// parsed before the failure.
        /// </summary>
        public Boolean loadFile(String filename)
        {
            try
            {
                String[] allrows;
                int i;
                clsSection loadsection = null;

                allrows = File.ReadAllLines(filename);

                for (i = 0; i < allrows.Length; i++)
                {
                    String row;
                    int pos;

                    row = allrows[i];

                    // A '#' anywhere starts a comment. This also cuts a value that contains '#'.
                    pos = row.IndexOf('#');
                    if (pos != -1)
                    {
                        if (pos == 0)
                            continue;
                        else
                            row = row.Substring(0, pos);
                    }

                    row = row.Trim();

                    if (row.Length == 0)
                        continue;

                    // A line starting with "[" but not ending with "]" is skipped.
                    if (row.StartsWith("["))
                    {
                        if (row.EndsWith("]"))
                        {
                            clsSection sec;

                            // Removes the brackets and then trims, so "[ Main ]" names the section
                            // "Main". A repeated header selects the existing section again.
                            row = row.Substring(1, row.Length - 2).Trim();

                            sec = ricercaSezione(row);
                            if (sec != null)
                            {
                                loadsection = sec;
                            }
                            else
                            {
                                sec = new clsSection(row, 1);
                                sections.Add(sec);
                                loadsection = sec;
                            }
                        }
                    }
                    else
                    {
                        String[] kp;
                        String key, value;

                        // Only kp[1] is kept, so "a=b=c" stores "b". A line without '=' makes
                        // kp[1] throw, and the catch returns false and stops loading.
                        kp = row.Split(new char[] { '=' });
                        key = kp[0].Trim();
                        value = kp[1].Trim();

                        // Key lines that come before any section header are dropped.
                        if (loadsection != null)
                        {
                            clsKey ck = new clsKey(key, value);
                            loadsection.inserisciKey(ck);
                        }

                    }
                }
                return true;

            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// Returns "" both for a missing section or key and for an empty stored value, so callers
        /// cannot tell these apart.
        /// </summary>
        public String getKey(String sec, String key)
        {
            clsSection ss;
            ss = ricercaSezione(sec);
            if (ss != null)
            {
                clsKey ck;
                ck = ss.ricercaKey(key);
                if (ck != null)
                {
                    return ck.value;
                }
            }
            return "";
        }

        /// <summary>
        /// A missing section is created and appended at the end, and a missing key is appended to
        /// its section.
        /// </summary>
        public void setKey(String sec, String key, String value)
        {
            clsSection ss;

            ss = ricercaSezione(sec);
            if (ss != null)
            {
                clsKey ck;
                ck = ss.ricercaKey(key);
                if (ck != null)
                {
                    ck.value = value;
                }
                else
                {
                    ck = new clsKey(key, value);
                    ss.inserisciKey(ck);
                }
            }
            else
            {
                ss = new clsSection(sec, 1);
                clsKey ck;

                ck = new clsKey(key, value);
                ss.inserisciKey(ck);

                sections.Add(ss);
            }
        }

        public Boolean saveFile(String filename)
        {
            try
            {

                ArrayList rows = new ArrayList(50);

                for (int i = 0; i < sections.Count; i++)
                {
                    clsSection ss = (clsSection)sections[i];
                    String sc;

                    sc = String.Format("[{0}]", ss.name);
                    rows.Add(sc);

                    for (int k = 0; k < ss.keys.Count; k++)
                    {
                        clsKey kk = (clsKey)ss.keys[k];
                        // Writes "name = value". loadFile trims both sides, so a saved file reads
                        // back the same. No blank lines separate the sections.
                        sc = String.Format("{0} = {1}", kk.name, kk.value);
                        rows.Add(sc);
                    }
                }

                String[] allrows = new String[rows.Count];

                for (int i = 0; i < allrows.Length; i++)
                {
                    allrows[i] = (String)rows[i];
                }

                // WriteAllLines replaces any existing file.
                File.WriteAllLines(filename, allrows);

                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }
        #endregion
    }
}
