/*
 * Starts a process, document or URL through Process.Start, optionally ending the current process
 * with exit code 0 right after.
 */
using System;
using System.Diagnostics;

namespace it.dratefen.updater
{
    public class ProcessStarter
    {
        public static void Open(string URI, bool close = false)
        {
            Process.Start(URI);

            if (close)
            {
                Environment.Exit(0);
            }
        }
    }
}
