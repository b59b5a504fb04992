namespace it.dratefen.updater
{
    using System;
    using System.IO;
    using ICSharpCode.SharpZipLib.Core;
    using ICSharpCode.SharpZipLib.Zip;

    class Zipper
    {

        #region zip_Ex
        private string _FileName;

        public Zipper(string FileName)
        {
            _FileName = FileName;
        }

        public void Extract(string outFolder)
        {

            ZipFile zf = null;
            try
            {
                FileStream fs = File.OpenRead(_FileName);
                zf = new ZipFile(fs);

                foreach (ZipEntry zipEntry in zf)
                {
                    if (!zipEntry.IsFile)
                    {
                        continue;           // Ignore directories
                    }
                    String entryFileName = zipEntry.Name;

                    byte[] buffer = new byte[4096];     // 4K is optimum
                    Stream zipStream = zf.GetInputStream(zipEntry);

                    String fullZipToPath = Path.Combine(outFolder, entryFileName);
                    if (!IsInsideFolder(outFolder, fullZipToPath))
                    {
                        continue;
                    }
                    string directoryName = Path.GetDirectoryName(fullZipToPath);
                    if (directoryName.Length > 0)
                        Directory.CreateDirectory(directoryName);

                    // Unzip file in buffered chunks. This is just as fast as unpacking
                    // to a buffer the full size of the file, but does not waste memory.
                    // The "using" will close the stream even if an exception occurs.
                    using (FileStream streamWriter = File.Create(fullZipToPath))
                    {
                        StreamUtils.Copy(zipStream, streamWriter, buffer);
                    }
                }
            }
            finally
            {
                if (zf != null)
                {
                    zf.IsStreamOwner = true;    // Makes close also shut the underlying stream
                    zf.Close();                 // Ensure we release resources
                }
            }
        }


        #endregion
        public void AddDir(string directory)
        {
            ZipFile z = ZipFile.Create(_FileName);

            // This call begins the update process for this ZipFile. You must
            // always close with a corresponding CommitUpdate!
            z.BeginUpdate();

            // Adds all the files in the directory to this zip file.
            addFolderToZip(z, directory);

            // Both CommitUpdate and Close must be called in order
            // for the updates to take place.
            z.CommitUpdate();
            z.Close();
        }

        private void addFolderToZip(ZipFile f, string folder)
        {
            //  Strips off the parent directory, so when you unzip the file,
            //  you won't end up with a full path, just the inner directories.
            DirectoryInfo di = new DirectoryInfo(folder);
            string parentFull = di.Parent.FullName;
            string fileEnd = folder.Substring(parentFull.Length);

            // If there's nothing left here, we don't want to add
            // a blank directory.
            if (fileEnd.Length > 0)
                f.AddDirectory(fileEnd);

            foreach (string file in Directory.GetFiles(folder))
            {
                fileEnd = file.Substring(parentFull.Length);
                f.Add(file, fileEnd);
            }

            foreach (string subDir in Directory.GetDirectories(folder))
            {
                addFolderToZip(f, subDir);
            }
        }

        public string UnzipExe(string Folder)
        {
            ZipFile zf = new ZipFile(File.OpenRead(_FileName));
            String fullZipToPath = "";

            try
            {
                foreach (ZipEntry zipEntry in zf)
                {
                    if (zipEntry.Name.ToLower().EndsWith(".exe"))
                    {
                        string entryPath = Path.Combine(Folder, zipEntry.Name);
                        if (!IsInsideFolder(Folder, entryPath))
                        {
                            continue;
                        }

                        byte[] buffer = new byte[4096];     // 4K is optimum
                        Stream zipStream = zf.GetInputStream(zipEntry);

                        fullZipToPath = entryPath;
                        string directoryName = Path.GetDirectoryName(fullZipToPath);
                        if (directoryName.Length > 0)
                            Directory.CreateDirectory(directoryName);

                        using (FileStream streamWriter = File.Create(fullZipToPath))
                        {
                            StreamUtils.Copy(zipStream, streamWriter, buffer);
                        }

                        break;
                    }

                }


            }
            finally
            {
                if (zf != null)
                {
                    zf.IsStreamOwner = true;    // Makes close also shut the underlying stream
                    zf.Close();                 // Ensure we release resources
                }
            }

            return fullZipToPath;
        }

        private static bool IsInsideFolder(string folder, string path)
        {
            string baseFull = Path.GetFullPath(string.IsNullOrEmpty(folder) ? "." : folder);
            if (!baseFull.EndsWith(Path.DirectorySeparatorChar.ToString()))
            {
                baseFull += Path.DirectorySeparatorChar;
            }
            string target = Path.GetFullPath(path);
            return target.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase);
        }
    }
}
