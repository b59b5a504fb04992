using System;
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace it.dratefen.logger
{
    /// <summary>
    /// Level written in front of each log entry.
    /// </summary>
    public enum LogLevel
    {
        INFO
    }

    /// <summary>
    /// Folder a log file is written to.
    /// </summary>
    public enum LogFilePosition
    {
        /// <summary>
        /// The folder of the running program.
        /// </summary>
        ROOT_DIRECTORY
    }

    /// <summary>
    /// Collects log entries in memory; ToFile writes the collected entries to a file and clears them.
    /// </summary>
    public static class Logger
    {
        private static readonly List<string> _entries = new List<string>();

        /// <summary>
        /// Adds an entry with the time, the level, the message and the exception, if any.
        /// </summary>
        public static void Add(LogLevel level, string message, Exception ex = null)
        {
            lock (_entries)
            {
                _entries.Add(string.Format("[{0:yyyy-MM-dd HH:mm:ss}] {1}: {2}{3}",
                    DateTime.Now, level, message, ex == null ? "" : Environment.NewLine + ex.ToString()));
            }
        }

        /// <summary>
        /// Writes the collected entries to FileName in the given folder and clears them.
        /// </summary>
        public static void ToFile(string FileName, LogFilePosition position)
        {
            string folder = AppDomain.CurrentDomain.BaseDirectory;
            StringBuilder text = new StringBuilder();

            lock (_entries)
            {
                foreach (string entry in _entries)
                    text.AppendLine(entry);
                _entries.Clear();
            }

            File.AppendAllText(Path.Combine(folder, FileName), text.ToString());
        }
    }
}
