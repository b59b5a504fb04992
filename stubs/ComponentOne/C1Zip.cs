// Stand-in for the ComponentOne C1ZipFile archive class (namespace C1.C1Zip): a working replacement
// written from the project's callers, over System.IO.Compression. Only the members the code calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;

namespace C1.C1Zip
{
    /// <summary>
    /// Wraps System.IO.Compression so that an archive is named by a file path or held on a stream,
    /// and every operation reopens it. C1ZipFile.Use builds a fresh ZipArchive in the requested
    /// mode, runs the caller's action and disposes the archive. For a stream it rewinds before the
    /// action and, if the stream is seekable, after. The entry collection goes through Use for
    /// listing, adding and extracting, so each enumeration rereads the entries. Adding replaces any
    /// entry of the same name. CompressionLevel maps NoCompression to NoCompression, BestSpeed to
    /// Fastest, and every other value to Optimal.
    /// </summary>
    public enum CompressionLevelEnum { NoCompression, BestSpeed, DefaultCompression, BestCompression, Best = BestCompression }

    public class C1ZipEntry
    {
        internal C1ZipEntry(ZipArchiveEntry e) { FileName = e.FullName; }
        /// <summary>Path of the entry inside the archive ('/' separated).</summary>
        public string FileName { get; }
    }

    /// <summary>The entries of an open archive; adding and extracting work on the archive file.</summary>
    public class C1ZipEntryCollection : IEnumerable
    {
        private readonly C1ZipFile mZip;
        internal C1ZipEntryCollection(C1ZipFile zip) { mZip = zip; }
        private List<C1ZipEntry> List() { var l = new List<C1ZipEntry>(); mZip.Use(ZipArchiveMode.Read, a => { foreach (var e in a.Entries) l.Add(new C1ZipEntry(e)); }); return l; }
        public IEnumerator GetEnumerator() => List().GetEnumerator();

        /// <summary>Adds every file of a folder and its subfolders.</summary>
        public void AddFolder(string path) => AddFolder(path, "*.*", true);

        /// <summary>Adds the files of a folder (paths kept relative to the folder).</summary>
        public void AddFolder(string path, string searchPattern, bool includeSubfolders)
        {
            var dir = Norm(path).TrimEnd(Path.DirectorySeparatorChar);
            var files = Directory.GetFiles(dir, string.IsNullOrEmpty(searchPattern) || searchPattern == "*.*" ? "*" : searchPattern, includeSubfolders ? SearchOption.AllDirectories : SearchOption.TopDirectoryOnly);
            mZip.Use(ZipArchiveMode.Update, a =>
            {
                foreach (var f in files)
                {
                    var name = f.Substring(dir.Length + 1).Replace(Path.DirectorySeparatorChar, '/');
                    a.GetEntry(name)?.Delete();
                    a.CreateEntryFromFile(f, name, mZip.Level);
                }
            });
        }
        /// <summary>Extracts every entry under the destination folder, overwriting files.</summary>
        public void ExtractFolder(string destination)
        {
            var dir = Norm(destination).TrimEnd(Path.DirectorySeparatorChar);
            mZip.Use(ZipArchiveMode.Read, a =>
            {
                foreach (var e in a.Entries)
                {
                    var target = Path.Combine(dir, e.FullName.Replace('\\', '/').Replace('/', Path.DirectorySeparatorChar));
                    if (e.FullName.EndsWith("/")) { Directory.CreateDirectory(target); continue; }
                    Directory.CreateDirectory(Path.GetDirectoryName(target));
                    e.ExtractToFile(target, true);
                }
            });
        }
        internal static string Norm(string p) => Path.DirectorySeparatorChar == '\\' ? p : p.Replace('\\', Path.DirectorySeparatorChar);
    }

    /// <summary>A zip archive on a file or a stream.</summary>
    public class C1ZipFile
    {
        private string mPath;
        private Stream mStream;

        private C1ZipFile() { Entries = new C1ZipEntryCollection(this); }
        public C1ZipFile(string fileName) : this() { Open(fileName); }
        public C1ZipFile(string fileName, bool create) : this() { if (create) Create(fileName); else Open(fileName); }
        public C1ZipFile(Stream stream, bool create) : this()
        {
            mStream = stream;
            if (create) { stream.SetLength(0); using (new ZipArchive(stream, ZipArchiveMode.Create, true)) { } }
        }

        public C1ZipEntryCollection Entries { get; }
        public CompressionLevelEnum CompressionLevel { get; set; } = CompressionLevelEnum.DefaultCompression;
        internal CompressionLevel Level => CompressionLevel == CompressionLevelEnum.NoCompression ? System.IO.Compression.CompressionLevel.NoCompression
            : CompressionLevel == CompressionLevelEnum.BestSpeed ? System.IO.Compression.CompressionLevel.Fastest : System.IO.Compression.CompressionLevel.Optimal;

        /// <summary>Creates an empty archive (replacing an existing file).</summary>
        private void Create(string fileName)
        {
            mPath = C1ZipEntryCollection.Norm(fileName); mStream = null;
            using (var fs = new FileStream(mPath, FileMode.Create, FileAccess.ReadWrite))
            using (new ZipArchive(fs, ZipArchiveMode.Create)) { }
        }
        private void Open(string fileName)
        {
            mPath = C1ZipEntryCollection.Norm(fileName); mStream = null;
            if (!File.Exists(mPath)) throw new FileNotFoundException("Zip file not found", mPath);
        }
        public void Close() { mPath = null; mStream = null; }

        internal void Use(ZipArchiveMode mode, Action<ZipArchive> action)
        {
            if (mStream != null)
            {
                mStream.Position = 0;
                using (var a = new ZipArchive(mStream, mode, true)) action(a);
                if (mStream.CanSeek) mStream.Position = 0;
                return;
            }
            if (mPath == null) throw new InvalidOperationException("No zip file is open.");
            using (var fs = new FileStream(mPath, mode == ZipArchiveMode.Read ? FileMode.Open : FileMode.OpenOrCreate, mode == ZipArchiveMode.Read ? FileAccess.Read : FileAccess.ReadWrite))
            using (var a = new ZipArchive(fs, mode)) action(a);
        }
    }
}
