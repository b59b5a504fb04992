/*
 * Serves an update descriptor and a zipped installer from an in-process HttpListener on a loopback
 * port, and drives Updater against that server. The constructor fills mFiles with response bodies
 * keyed by URL path, then starts Serve, which answers each request from that map or with 404.
 * Dispose closes the listener, which ends Serve, and deletes the extracted exe. Each Updater is
 * built inside UiThread.Run, and the tests read the event arguments that its handlers captured.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using ICSharpCode.SharpZipLib.Zip;
using it.dratefen.updater;
using Xunit;

namespace CSharpParts.Tests
{
    /// <summary>
    /// The update check and download against an HTTP server on 127.0.0.1 started by the test.
    /// </summary>
    public class UpdaterTests : IDisposable
    {
        private readonly HttpListener mServer = new HttpListener();
        private readonly Dictionary<string, byte[]> mFiles = new Dictionary<string, byte[]>();
        private readonly string mBase;
        /// <summary>
        /// A new GUID in the name keeps the extracted exe of one test apart from any other file in
        /// the shared temp folder.
        /// </summary>
        private readonly string mExeName = "setup_" + Guid.NewGuid().ToString("N") + ".exe";
        private readonly byte[] mExeBytes = Encoding.ASCII.GetBytes("MZ fake installer");

        public UpdaterTests()
        {
            mBase = "http://127.0.0.1:" + FreePort() + "/";
            mFiles["/znet4_ver.xml"] = Encoding.UTF8.GetBytes(
                "<zn><version>v4210</version><version_dots>4.2.1.0</version_dots><url>" + mBase + "znet4_setup.zip</url></zn>");
            // Neither version value parses as a version, and the malformed case expects an error
            // from this file.
            mFiles["/bad_ver.xml"] = Encoding.UTF8.GetBytes(
                "<zn><version>new</version><version_dots>four</version_dots><url>" + mBase + "znet4_setup.zip</url></zn>");
            mFiles["/znet4_setup.zip"] = Zip(mExeName, mExeBytes);
            mServer.Prefixes.Add(mBase);
            mServer.Start();
            new Thread(Serve) { IsBackground = true }.Start();
        }

        public void Dispose()
        {
            // Closing the listener makes the blocked GetContext in Serve throw, and the empty
            // catch there turns that into the end of the thread.
            mServer.Close();
            File.Delete(Path.Combine(Path.GetTempPath(), mExeName));
        }

        private static int FreePort()
        {
            // Port 0 lets the system pick a free port. The listener stops at once so the HTTP
            // server can bind that port, or so nothing listens on it in the unreachable case.
            TcpListener l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int port = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            return port;
        }

        private static byte[] Zip(string name, byte[] content)
        {
            MemoryStream ms = new MemoryStream();
            using (ZipOutputStream zip = new ZipOutputStream(ms))
            {
                // Putting a small entry ahead of the exe means the download test passes only if
                // the entry named mExeName, not the first entry, is the one extracted.
                zip.PutNextEntry(new ZipEntry("leggimi.txt"));
                zip.Write(new byte[] { 0x41 }, 0, 1);
                zip.PutNextEntry(new ZipEntry(name));
                zip.Write(content, 0, content.Length);
            }
            return ms.ToArray();
        }

        private void Serve()
        {
            try
            {
                while (mServer.IsListening)
                {
                    HttpListenerContext ctx = mServer.GetContext();
                    byte[] body;
                    if (mFiles.TryGetValue(ctx.Request.Url.AbsolutePath, out body))
                    {
                        ctx.Response.ContentLength64 = body.Length;
                        ctx.Response.OutputStream.Write(body, 0, body.Length);
                    }
                    else
                        ctx.Response.StatusCode = 404;
                    ctx.Response.Close();
                }
            }
            catch (Exception) { }
        }

        [Theory]
        [InlineData("/zn/version_dots")]
        [InlineData("/zn/version")]
        public void Check_FindsNewerVersion(string sectionVer)
        {
            OnUpdateAvailableHandlerEventArgs found = null;
            Updater updater = null;
            UiThread.Run(() => updater = new Updater(mBase + "znet4_ver.xml", sectionVer, "/zn/url", String.Empty, false));
            updater.OnUpdateAvailable += (s, e) => found = e;

            updater.Check(true, new Version(4, 1, 9, 0));

            Assert.False(found.Error);
            Assert.True(found.Available);
            Assert.Equal(new Version(4, 2, 1, 0), found.Version);
        }

        [Fact]
        public void Download_UnzipsTheExe()
        {
            OnUpdateDownloadCompleteHandlerEventArgs done = null;
            UiThread.Run(() =>
            {
                Updater updater = new Updater(mBase + "znet4_ver.xml", "/zn/version_dots", "/zn/url", String.Empty, false);
                updater.OnUpdateDownloaded += (s, e) => done = e;
                updater.Check(true, new Version(4, 1, 9, 0));
                updater.Download();
            });

            Assert.False(done.Error, done.Ex == null ? "" : done.Ex.ToString());
            Assert.Equal(Path.Combine(Path.GetTempPath(), mExeName), done.Exe);
            Assert.Equal(mExeBytes, File.ReadAllBytes(done.Exe));
        }

        [Theory]
        [InlineData(false)]
        [InlineData(true)]
        public void Check_ReportsErrorForMalformedOrUnreachableFile(bool unreachable)
        {
            // The port from FreePort has no listener once FreePort returns, so the request cannot
            // connect; otherwise the server returns the file whose versions do not parse.
            string url = unreachable ? "http://127.0.0.1:" + FreePort() + "/znet4_ver.xml" : mBase + "bad_ver.xml";
            OnUpdateAvailableHandlerEventArgs found = null;
            Updater updater = null;
            UiThread.Run(() => updater = new Updater(url, "/zn/version_dots", "/zn/url", String.Empty, false));
            updater.OnUpdateAvailable += (s, e) => found = e;

            updater.Check(true, new Version(4, 1, 9, 0));

            Assert.True(found.Error);
            Assert.False(found.Available);
        }
    }
}
