// Stand-in for K5B.exe, the batch tool of the Straton PLC workbench, a host program that can't be had.
// ZNET.exe starts it for the compile of a TWS4-family project (StratonProperties: ExportStratonXml,
// UpdateStraton, BuildStraton, ConvertStratonProjectFolderToUTF8). The workbench and its compiler are
// not rebuilt: the workspace is kept as plain files in the project's folder, which ZNET.exe fills from
// the Straton templates beside it (appli.xml, appli.CPO):
//   appli.xml                 the programs, in order (<Appli><Program Name=.../>, also inside <Folder>)
//   <program>.ST, <program>.VAR  a program's code and its local variables (XML)
//   appli.EQV                 the global definitions
//   appli.CPO                 the compiler options, one NAME=VALUE a line
//   variables.xml, fieldbus.xml, networks.xml   the global variables (the non-retained group first, then
//                             the retained one), the fieldbus and the networks, as the K5project XML holds them
// Commands:
//   K5B X <project> K5XML <file>   writes the workspace as a K5project XML
//   K5B XMLMERGE <project> <file>  takes such an XML back into the workspace
//   K5B Build <project>            checks the workspace, writes its Appli.xti and prints the report, which
//                                  says "Error(s) detected" only when it found one
//   K5B PRJTOUTF8 <project>        rewrites the workspace's text files in UTF-8
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml;

namespace Straton
{
    internal static class K5B
    {
        private static int Main(string[] args)
        {
            var comando = args.Length > 1 ? args[0].Trim().ToUpperInvariant() : string.Empty;
            var ws = args.Length > 1 ? new Workspace(args[1]) : null;
            try
            {
                switch (comando)
                {
                    case "X":
                        if (args.Length < 4 || !args[2].Trim().Equals("K5XML", StringComparison.OrdinalIgnoreCase)) break;
                        ws.Export().Save(args[3]);
                        Console.WriteLine("Project exported to " + args[3]);
                        return 0;
                    case "XMLMERGE":
                        if (args.Length < 3) break;
                        ws.Merge(args[2]);
                        Console.WriteLine("Project merged from " + args[2]);
                        return 0;
                    case "BUILD":
                        return ws.Build() ? 0 : 1;
                    case "PRJTOUTF8":
                        ws.ToUtf8();
                        Console.WriteLine("Project converted to UTF-8");
                        return 0;
                }
                Console.WriteLine("Usage: K5B X <project> K5XML <file> | XMLMERGE <project> <file> | Build <project> | PRJTOUTF8 <project>");
            }
            catch (Exception ex)
            {
                Console.WriteLine("Error: " + ex.Message);
                if (comando == "BUILD") Console.WriteLine("1 Error(s) detected");
            }
            return 2;
        }
    }

    /// <summary>The workspace of a project: plain files in its folder.</summary>
    internal class Workspace
    {
        private static readonly Encoding mAnsi = Encoding.GetEncoding(1252);
        private static readonly Regex mIdentificatore = new Regex("^[A-Za-z_][A-Za-z0-9_]*$");
        private const string FileProgrammi = "appli.xml";
        private const string FileDefinizioni = "appli.EQV";
        private const string FileOpzioni = "appli.CPO";

        private readonly string mCartella;

        public Workspace(string cartella)
        {
            mCartella = cartella.TrimEnd('/', '\\');
        }

        private string Percorso(string nome) => Path.Combine(mCartella, nome);

        #region File

        private string LeggiTesto(string nome)
        {
            if (!File.Exists(Percorso(nome))) return string.Empty;
            using (var r = new StreamReader(Percorso(nome), mAnsi, true)) return r.ReadToEnd();
        }

        /// <summary>Writes a text file in code page 1252, or in UTF-8 when the project was converted (a BOM).</summary>
        private void ScriviTesto(string nome, string testo)
        {
            var f = Percorso(nome);
            var utf8 = File.Exists(f) && File.ReadAllBytes(f).Take(3).SequenceEqual(new byte[] { 0xEF, 0xBB, 0xBF });
            File.WriteAllText(f, testo, utf8 ? new UTF8Encoding(true) : mAnsi);
        }

        /// <summary>The root element of an XML file of the workspace, or of <paramref name="vuoto"/> when it is missing.</summary>
        private XmlElement LeggiXml(string nome, string vuoto)
        {
            var doc = new XmlDocument();
            if (File.Exists(Percorso(nome))) doc.Load(Percorso(nome)); else doc.LoadXml(vuoto);
            return doc.DocumentElement;
        }

        private void ScriviXml(string nome, XmlNode nodo)
        {
            var doc = new XmlDocument();
            doc.AppendChild(doc.ImportNode(nodo, true));
            doc.Save(Percorso(nome));
        }

        private XmlElement Variabili() =>
            LeggiXml("variables.xml", "<variables><group name=\"(Global)\"/><group name=\"(Retain)\" retain=\"1\"/></variables>");

        private XmlElement Locali(string programma) => LeggiXml(programma + ".VAR", "<variables/>");

        /// <summary>The programs that appli.xml names, in their order.</summary>
        private List<string> Programmi()
        {
            var appli = LeggiXml(FileProgrammi, "<Appli/>");
            return appli.SelectNodes("//Program").Cast<XmlElement>().Select(p => p.GetAttribute("Name")).ToList();
        }

        /// <summary>The NAME=VALUE lines of appli.CPO.</summary>
        private List<KeyValuePair<string, string>> Opzioni() =>
            LeggiTesto(FileOpzioni).Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries).Where(l => l.Contains("="))
                .Select(l => new KeyValuePair<string, string>(l.Substring(0, l.IndexOf('=')).Trim(), l.Substring(l.IndexOf('=') + 1).Trim())).ToList();

        private void VerificaCartella()
        {
            if (!Directory.Exists(mCartella)) throw new DirectoryNotFoundException("project not found: " + mCartella);
        }

        #endregion

        #region Comandi

        /// <summary>The workspace as a K5project XML.</summary>
        public XmlDocument Export()
        {
            VerificaCartella();
            var doc = new XmlDocument();
            var progetto = (XmlElement)doc.AppendChild(doc.CreateElement("K5project"));
            progetto.AppendChild(doc.ImportNode(Variabili(), true));
            progetto.AppendChild(doc.ImportNode(LeggiXml("fieldbus.xml", "<fieldbus/>"), true));
            progetto.AppendChild(doc.ImportNode(LeggiXml("networks.xml", "<networks/>"), true));

            var definizioni = Aggiungi(Aggiungi(progetto, "definitions"), "defines");
            definizioni.SetAttribute("name", "(global)");
            Testo(definizioni, LeggiTesto(FileDefinizioni));

            var programmi = Aggiungi(progetto, "programs");
            foreach (var nome in Programmi())
            {
                var pou = Aggiungi(programmi, "pou");
                pou.SetAttribute("name", nome);
                pou.AppendChild(doc.ImportNode(Locali(nome), true));
                Testo(Aggiungi(pou, "sourceSTIL"), LeggiTesto(nome + ".ST"));
            }

            var opzioni = Aggiungi(Aggiungi(Aggiungi(progetto, "settings"), "compiler"), "cmpoptions");
            foreach (var o in Opzioni())
            {
                var opt = Aggiungi(opzioni, "opt");
                opt.SetAttribute("name", o.Key);
                opt.SetAttribute("value", o.Value);
            }
            return doc;
        }

        /// <summary>An element's text; an empty one is left out, so that the element stays empty.</summary>
        private static void Testo(XmlElement e, string testo)
        {
            if (testo.Length > 0) e.InnerText = testo;
        }

        private static XmlElement Aggiungi(XmlNode padre, string nome) =>
            (XmlElement)padre.AppendChild(padre.OwnerDocument.CreateElement(nome));

        /// <summary>
        /// Takes a K5project XML into the workspace: a variable replaces the one of its name, a fieldbus or network
        /// the one of its element, a program its code and locals (added to appli.xml when new), an option its line;
        /// the global definitions replace appli.EQV. What the XML does not name stays.
        /// </summary>
        public void Merge(string file)
        {
            VerificaCartella();
            var doc = new XmlDocument();
            doc.Load(file);
            var progetto = doc.DocumentElement;
            if (progetto == null || progetto.Name != "K5project") throw new InvalidDataException(file + " is not a K5project");

            var variabili = Variabili();
            var gruppiXml = progetto.SelectNodes("variables/*").Cast<XmlElement>().ToList();
            for (int g = 0; g < gruppiXml.Count; g++)
            {
                var gruppo = variabili.ChildNodes.Cast<XmlElement>().FirstOrDefault(x => x.GetAttribute("name") == gruppiXml[g].GetAttribute("name"))
                             ?? (XmlElement)variabili.AppendChild(variabili.OwnerDocument.ImportNode(gruppiXml[g], false));
                foreach (XmlElement v in gruppiXml[g].SelectNodes("var"))
                {
                    foreach (var vecchia in variabili.SelectNodes("*/var").Cast<XmlElement>().Where(x => StessoNome(x, v)).ToList())
                        vecchia.ParentNode.RemoveChild(vecchia);
                    gruppo.AppendChild(variabili.OwnerDocument.ImportNode(v, true));
                }
            }
            ScriviXml("variables.xml", variabili);

            foreach (var sezione in new[] { "fieldbus", "networks" })
            {
                var nodo = LeggiXml(sezione + ".xml", "<" + sezione + "/>");
                foreach (XmlElement e in progetto.SelectNodes(sezione + "/*"))
                {
                    foreach (var vecchio in nodo.SelectNodes(e.Name).Cast<XmlNode>().ToList()) nodo.RemoveChild(vecchio);
                    nodo.AppendChild(nodo.OwnerDocument.ImportNode(e, true));
                }
                ScriviXml(sezione + ".xml", nodo);
            }

            var globali = progetto.SelectNodes("definitions/*").Cast<XmlElement>().FirstOrDefault(d => d.GetAttribute("name").ToLowerInvariant() == "(global)");
            if (globali != null) ScriviTesto(FileDefinizioni, globali.InnerText);

            var appli = LeggiXml(FileProgrammi, "<Appli/>");
            var elenco = Programmi();
            foreach (XmlElement pou in progetto.SelectNodes("programs/pou"))
            {
                var nome = pou.GetAttribute("name");
                ScriviXml(nome + ".VAR", pou.ChildNodes.OfType<XmlElement>().FirstOrDefault(e => e.Name != "sourceSTIL") ?? pou.OwnerDocument.CreateElement("variables"));
                ScriviTesto(nome + ".ST", pou.SelectSingleNode("sourceSTIL")?.InnerText ?? string.Empty);
                if (!elenco.Contains(nome)) Aggiungi(appli, "Program").SetAttribute("Name", nome);
            }
            ScriviXml(FileProgrammi, appli);

            var opzioni = Opzioni();
            foreach (XmlElement opt in progetto.SelectNodes("settings/compiler/cmpoptions/opt"))
            {
                opzioni.RemoveAll(o => o.Key.Equals(opt.GetAttribute("name"), StringComparison.OrdinalIgnoreCase));
                opzioni.Add(new KeyValuePair<string, string>(opt.GetAttribute("name"), opt.GetAttribute("value")));
            }
            ScriviTesto(FileOpzioni, string.Concat(opzioni.Select(o => o.Key + "=" + o.Value + "\r\n")));
        }

        private static bool StessoNome(XmlElement a, XmlElement b) =>
            string.Equals(a.GetAttribute("name"), b.GetAttribute("name"), StringComparison.OrdinalIgnoreCase);

        /// <summary>
        /// Checks the workspace (the programs that appli.xml names once each; every global variable, and every local
        /// one in its program, with a valid name of its own and a type) and, when it found no error, writes Appli.xti:
        /// the variables and programs of the application. The report goes to the standard output.
        /// </summary>
        public bool Build()
        {
            VerificaCartella();
            Console.WriteLine("Build " + mCartella);
            var errori = new List<string>();
            var programmi = Programmi();
            foreach (var doppio in programmi.GroupBy(p => p, StringComparer.OrdinalIgnoreCase).Where(g => g.Count() > 1))
                errori.Add("program " + doppio.Key + " is named more than once in " + FileProgrammi);

            var variabili = Variabili();
            var xti = new StringBuilder("Appli.xti - application of " + Path.GetFileName(mCartella) + " (K5B stand-in)\r\n");
            ControllaVariabili(variabili.SelectNodes("*/var"), "global", errori, xti);
            foreach (var p in programmi)
            {
                ControllaVariabili(Locali(p).SelectNodes("var"), p, errori, xti);
                xti.AppendFormat("PROGRAM {0}: {1} characters\r\n", p, LeggiTesto(p + ".ST").Length);
            }

            errori.ForEach(e => Console.WriteLine("Error: " + e));
            if (errori.Count > 0)
            {
                Console.WriteLine(errori.Count + " Error(s) detected");
                return false;
            }
            File.WriteAllText(Percorso("Appli.xti"), xti.ToString(), mAnsi);
            Console.WriteLine("{0} program(s), {1} global variable(s): Appli.xti written", programmi.Count, variabili.SelectNodes("*/var").Count);
            return true;
        }

        private static void ControllaVariabili(XmlNodeList variabili, string ambito, List<string> errori, StringBuilder xti)
        {
            var visti = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            foreach (XmlElement v in variabili)
            {
                string nome = v.GetAttribute("name"), tipo = v.GetAttribute("type");
                if (!mIdentificatore.IsMatch(nome)) errori.Add(ambito + ": '" + nome + "' is not a valid variable name");
                else if (!visti.Add(nome)) errori.Add(ambito + ": variable " + nome + " is declared more than once");
                if (tipo.Length == 0) errori.Add(ambito + ": variable " + nome + " has no type");
                xti.AppendFormat("VAR {0} {1} : {2}{3}\r\n", ambito, nome, tipo, v.HasAttribute("init") ? " := " + v.GetAttribute("init") : string.Empty);
            }
        }

        /// <summary>Rewrites the text files of the workspace (code, definitions, options) in UTF-8 with its BOM.</summary>
        public void ToUtf8()
        {
            VerificaCartella();
            foreach (var f in Directory.GetFiles(mCartella).Where(f => new[] { ".ST", ".EQV", ".CPO" }.Contains(Path.GetExtension(f).ToUpperInvariant())))
                File.WriteAllText(f, LeggiTesto(Path.GetFileName(f)), new UTF8Encoding(true));
        }

        #endregion
    }
}
