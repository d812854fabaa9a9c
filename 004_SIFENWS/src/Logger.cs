/*
 * Writes timestamped log lines to a text file, but only when a log.ini beside the executable turns
 * logging on. Initialize must run first: it reads the ini through ReadIniFile and sets the shared
 * enabled flag and file path. Every Info, Warning and Error call then goes through WriteLog, which
 * uses that flag and path.
 */
using System;
using System.Collections.Generic;
using System.IO;

namespace SIFENWS
{
    public static class Logger
    {
        /// <summary>
        /// Makes appends from concurrent threads of this process run one at a time.
        /// </summary>
        private static readonly object _lock = new object();
        private static bool _enabled = false;
        private static string _logFile;

        public static void Initialize()
        {
            string baseDir = AppDomain.CurrentDomain.BaseDirectory;
            string iniPath = Path.Combine(baseDir, "log.ini");

            if (File.Exists(iniPath))
            {
                var settings = ReadIniFile(iniPath);

                // If log.ini exists but has no "enabled" key, logging is on. "TRUE", "1" and "Yes"
                // count as on, and any other value as off.
                string enabledValue = settings.ContainsKey("enabled") ? settings["enabled"].ToLower() : "true";
                _enabled = enabledValue == "true" || enabledValue == "1" || enabledValue == "yes";

                if (settings.ContainsKey("logfile") && !string.IsNullOrWhiteSpace(settings["logfile"]))
                {
                    // A relative name lands in the program folder, while Path.Combine keeps an
                    // absolute path as it is.
                    _logFile = Path.Combine(baseDir, settings["logfile"]);
                }
                else
                {
                    _logFile = Path.Combine(baseDir, "app.log");
                }
            }
            else
            {
                _enabled = false;
            }
        }

        private static Dictionary<string, string> ReadIniFile(string path)
        {
            // Keys match regardless of case, and a key repeated later in the file overwrites the
            // earlier value.
            var dict = new Dictionary<string, string>(StringComparer.InvariantCultureIgnoreCase);

            foreach (var line in File.ReadAllLines(path))
            {
                if (string.IsNullOrWhiteSpace(line) || line.TrimStart().StartsWith("#"))
                    continue;

                int separatorIndex = line.IndexOf('=');
                // Lines without "=", or starting with it and so having an empty key, are skipped.
                if (separatorIndex > 0)
                {
                    string key = line.Substring(0, separatorIndex).Trim();
                    string value = line.Substring(separatorIndex + 1).Trim();
                    dict[key] = value;
                }
            }

            return dict;
        }

        public static void Info(string message) => WriteLog("INFO", message);
        public static void Warning(string message) => WriteLog("WARN", message);
        public static void Error(string message) => WriteLog("ERROR", message);

        private static void WriteLog(string level, string message)
        {
            // Without log.ini or before Initialize, the flag is false, so this returns at once and
            // a null _logFile is never used.
            if (!_enabled) return;

            lock (_lock)
            {
                string logMessage = $"{DateTime.Now:yyyy-MM-dd HH:mm:ss} [{level}] {message}";
                try
                {
                    File.AppendAllText(_logFile, logMessage + Environment.NewLine);
                }
                catch
                {
                    // Log silencioso para não travar execução
                }
            }
        }
    }
}
