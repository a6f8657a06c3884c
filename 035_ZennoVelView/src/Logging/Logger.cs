/*
 * Appends timestamped entries to log.txt in the application's base directory, with informational
 * and error calls both going through one private writer. A lock shared by every Logger instance in
 * the process makes writes take turns. Each entry opens, appends to and closes the file, so no
 * handle stays open between calls.
 */
using System;
using System.IO;

namespace ZennoVel.View.Logging
{
    public class Logger : ILogger
    {
        /// <summary>
        /// Static so that separate Logger instances writing to the same file still take turns.
        /// </summary>
        private static object fileLock = new object();

        private string fileName;

        public Logger()
        {
            // The path is fixed when the logger is built; the file itself is created on the first
            // append if it is missing.
            fileName = Path.Combine(SessaoService.CaminhoAplicacao, "log.txt");
        }

        public void LogError(string message, Exception err = null)
        {
            LogEvent(LogType.Error, message, err);
        }

        public void LogInformation(string message)
        {
            LogEvent(LogType.Information, message);
        }

        private void LogEvent(LogType logType, string message, Exception err = null)
        {
            lock (fileLock)
            {
                // A failure to open or write the file is swallowed, so logging does not throw into
                // the caller.
                try
                {
                    // FileMode.Append creates the file when it is missing and starts at its end,
                    // so earlier entries are kept.
                    using (var sw = new StreamWriter(File.Open(fileName, FileMode.Append)))
                    {
                        // Each entry is a 30-dash separator, the local time, the level name, the
                        // message, optional exception details and a blank line.
                        sw.WriteLine(new string('-', 30));
                        sw.WriteLine(DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"));
                        sw.WriteLine(logType.ToString());
                        sw.WriteLine(message);

                        if (err != null)
                        {
                            sw.WriteLine(err.GetType().FullName + ": " + err.Message);
                            // An empty line is written when there is no inner exception, so the
                            // layout of the entry stays the same.
                            sw.WriteLine(err.InnerException?.ToString() ?? "");
                            sw.WriteLine(err.Source);
                            sw.WriteLine(err.StackTrace);
                        }

                        sw.WriteLine();
                    }
                }
                catch
                {
                }
            }
        }

        private enum LogType
        {
            Information,
            Error
        }
    }
}
