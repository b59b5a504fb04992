/*
 * Front end of the update process. Updater owns one UpdaterCheck and one UpdaterDownloader. Check
 * reads the remote version description and raises OnUpdateAvailable; Download then fetches the
 * archive from the URL that Check found, so it relies on an earlier successful Check. UpdateWorker
 * is the background worker used after the download, and its waiter methods do nothing.
 */
using it.dratefen.utility;
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace it.dratefen.updater
{
    class UpdateWorker : HelperWorker
    {
        public UpdateWorker(DoWorkEventHandler DoFunction, ProgressChangedEventHandler UpdateFunction, RunWorkerCompletedEventHandler CompleteFunction, bool useUI = true)
            : base(DoFunction, UpdateFunction, CompleteFunction, useUI)
        {
        }


        public override void HideWaiter()
        {
            
        }

        public override void ShowWaiter()
        {
            
        }
    }

    public class Updater
    {
        UpdaterCheck checker;
        UpdaterDownloader downloader;

        public event OnUpdateAvailableHandler OnUpdateAvailable;
        public event OnUpdateDownloadCompleteHandler OnUpdateDownloaded;

        private string url = "";
        private string section_ver = "";
        private string section_url = "";
        private string exe_name = "";


        public Updater(string url, string section_ver, string section_url, string exe_name)
            : this(url, section_ver, section_url, exe_name, false)
        {
        }

        /// <summary>
        /// useUI: the unzip after the download shows the Waiter window as well.
        /// </summary>
        public Updater(string url, string section_ver, string section_url, string exe_name, bool useUI)
        {
            this.url = url;
            this.section_ver = section_ver;
            this.section_url = section_url;
            this.exe_name = exe_name;

            checker = new UpdaterCheck();
            downloader = new UpdaterDownloader(useUI);
        }

        public void Check(bool interactive, Version version)
        {
            checker.Run(this.url, this.section_ver, this.section_url, this.exe_name);

            if (OnUpdateAvailable != null)
            {
                OnUpdateAvailable(this, new OnUpdateAvailableHandlerEventArgs()
                {
                    Available = version.CompareTo(checker.Version) < 0,
                    Version = checker.Version,
                    Current = version,
                    Interactive = interactive,
                    Error = checker.Error
                });
            }
        }

        /// <summary>
        /// Uses the DownloadUrl from the last Check and blocks in the downloader's modal progress
        /// window until download and extraction finish.
        /// </summary>
        public void Download()
        {

            downloader.Download(checker.DownloadUrl, OnUpdateDownloaded);
        }
    }

    public class OnUpdateAvailableHandlerEventArgs : EventArgs
    {
        public bool Available { get; set; }
        public Version Current { get; set; }
        public Version Version { get; set; }
        public bool Interactive { get; set; }
        public bool Error { get; set; }
    }

    public class OnUpdateDownloadCompleteHandlerEventArgs : EventArgs 
    {
        public string Exe { get; set; }
        public bool Error { get; set; }
        public Exception Ex { get; set; }
    }
}
