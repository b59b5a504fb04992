/*
 * Downloads an update archive to a temporary file while a modal Progress window shows the
 * transfer, then extracts the first .exe entry into the temp folder on an UpdateWorker and reports
 * the result. Download blocks in ShowDialog while WebClient events update the window. Completed
 * starts the extraction, and worker_RunWorkerCompleted closes the window, which returns control to
 * Download's caller, then calls the handler stored by Download. The temp path and extracted exe
 * path are fields shared by these steps.
 */
using System;
using System.ComponentModel;
using System.IO;
using System.Net;
using System.Windows.Forms;

namespace it.dratefen.updater
{
    class UpdaterDownloader
    {
        private string temp;
        private string exe;

        private Progress progress;
        private WebClient webClient;
        private OnUpdateDownloadCompleteHandler downloaded;
        private bool useUI;

        public UpdaterDownloader(bool useUI = false)
        {
            this.useUI = useUI;
            this.progress = new Progress();
            this.webClient = new WebClient();
        }

        public static string getTempFileName()
        {
            // GetTempFileName creates an empty file; appending ".exe" gives a different path,
            // which the download creates. Its content is later opened as a zip archive, whatever
            // the extension.
            return System.IO.Path.GetTempFileName() + ".exe";
        }

        public void Download(string url, OnUpdateDownloadCompleteHandler handler)
        {
            this.temp = getTempFileName();

            this.downloaded = handler;

            this.webClient.DownloadFileCompleted += new AsyncCompletedEventHandler(Completed);
            this.webClient.DownloadProgressChanged += new DownloadProgressChangedEventHandler(ProgressChanged);

            this.webClient.DownloadFileAsync(new Uri(url), this.temp);
           
            this.progress.ShowDialog();
        }

        private string BytesToString(long size)
        {
            int o = 0;
            String[] units = { "B", "KB", "MB", "GB", "TB", "PB", "EB", "ZB", "YB" };

            // Integer division truncates: 1536000 bytes becomes 1500 KB, then 1 MB. An unknown
            // total of -1 stays "-1 B".
            while (size >= 1024)
            {
                ++o;
                size /= 1024;
            }

            return String.Format("{0} {1}",size, units[o]);
        }


        void ProgressChanged(object sender, DownloadProgressChangedEventArgs e)
        {
            this.progress.Update((e.ProgressPercentage), String.Format("Download {0}%...{1}/{2}",
                (e.ProgressPercentage), BytesToString(e.BytesReceived), BytesToString(e.TotalBytesToReceive))
                );
        }

        /// <summary>
        /// Starts extraction once the transfer ends; the download's own error status is not read
        /// here.
        /// </summary>
        void Completed(object sender, AsyncCompletedEventArgs e)
        {
            this.progress.Update(100, "UNZIP...");

            UpdateWorker worker = new UpdateWorker(
                new DoWorkEventHandler(worker_DoWork),
                null,
                new RunWorkerCompletedEventHandler(worker_RunWorkerCompleted)
                ,this.useUI
                );
            
            worker.Run(null);
        }

        /// <summary>
        /// An exception is stored in e.Result so the completion step can report it. UnzipExe
        /// returns an empty path when the archive holds no .exe, and that is reported without an
        /// error.
        /// </summary>
        void worker_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                Zipper zipper = new Zipper(temp);
                this.exe = zipper.UnzipExe(Path.GetTempPath());

            }
            catch (Exception ex)
            {
                e.Result = ex;
            }
        }

        void worker_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            // Closing the form ends ShowDialog in Download. Error is true exactly when DoWork
            // stored an exception.
            this.progress.Close();

            if (this.downloaded != null)
            {
                this.downloaded(this, new OnUpdateDownloadCompleteHandlerEventArgs()
                {
                    Error = (e.Result != null),
                    Ex = (Exception)e.Result,
                    Exe = this.exe
                });
            }
        }
    }
}
