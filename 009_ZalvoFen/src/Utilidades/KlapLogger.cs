/*
 * Writes timestamped log lines to the file at KlapConfig.LogPath. The four public level methods
 * all pass through Write, which reads the configuration on each call, so changes to EnableLogging
 * or LogPath apply to the next message.
 */
using System;
using System.IO;
using ZalvoFen.Configuracion;

namespace ZalvoFen.Utilidades
{
    /// <summary>
    /// Log del SDK Klap: una línea por mensaje en KlapConfig.LogPath, cuando EnableLogging está activo
    /// </summary>
    public static class KlapLogger
    {
        /// <summary>
        /// Serializes appends within the process so lines from concurrent threads don't interleave.
        /// </summary>
        private static readonly object _lock = new object();

        public static void LogDebug(string message) => Write(LogLevel.Debug, message, null);
        public static void LogInfo(string message) => Write(LogLevel.Info, message, null);
        public static void LogWarning(string message) => Write(LogLevel.Warning, message, null);
        public static void LogError(string message, Exception ex = null) => Write(LogLevel.Error, message, ex);

        private static void Write(LogLevel level, string message, Exception ex)
        {
            var config = KlapConfig.Instance;
            // Returns before building the line when logging is off or the path is blank.
            if (!config.EnableLogging || string.IsNullOrWhiteSpace(config.LogPath)) return;

            string line = $"{DateTime.Now:yyyy-MM-dd HH:mm:ss.fff} [{level}] {message}";
            // Only the exception's type name and message are added, giving for example "...
            // [Error] msg | IOException: text", with no stack trace.
            if (ex != null) line += $" | {ex.GetType().Name}: {ex.Message}";

            try
            {
                lock (_lock)
                {
                    // A relative LogPath resolves against the current directory. CreateDirectory
                    // does nothing when the folder exists, so it is safe to call on every write.
                    string dir = Path.GetDirectoryName(Path.GetFullPath(config.LogPath));
                    Directory.CreateDirectory(dir);
                    File.AppendAllText(config.LogPath, line + Environment.NewLine);
                }
            }
            catch (IOException)
            {
                // Un log que no se puede escribir no detiene la operación
            }
            catch (UnauthorizedAccessException)
            {
            }
        }
    }
}
