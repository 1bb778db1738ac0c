using System;
using System.Diagnostics;
using System.IO;
using System.Text;
using System.Threading;

namespace PosTbkCs.Tests
{
    /// <summary>
    /// A socat pseudo-terminal pair in a temporary folder; the code under test opens HostPort, and a
    /// terminal stand-in program (or nothing, for a terminal that does not answer) sits on the other end.
    /// </summary>
    public sealed class PtyTerminal : IDisposable
    {
        private readonly Process socat;
        private readonly Process device;
        private readonly StringBuilder output = new StringBuilder();

        public string HostPort { get; }

        public string Output
        {
            get { lock (output) return output.ToString(); }
        }

        /// <param name="hostPortToo">The stand-in is also told HostPort (the Transbank one, to see it closed).</param>
        public PtyTerminal(string deviceProgram, bool hostPortToo = false)
        {
            string folder = Path.Combine(Path.GetTempPath(), "pty-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(folder);
            HostPort = Path.Combine(folder, "host");
            string devicePort = Path.Combine(folder, "device");
            socat = Start("socat", $"-d -d pty,raw,echo=0,link={HostPort} pty,raw,echo=0,link={devicePort}");
            WaitFor(() => File.Exists(HostPort) && File.Exists(devicePort));
            if (deviceProgram == null) return;
            device = Start("mono", $"\"{Path.Combine(AppDomain.CurrentDomain.BaseDirectory, deviceProgram)}\" {devicePort}" + (hostPortToo ? " " + HostPort : ""));
            WaitFor(() => Output.Contains("listening"));
        }

        private Process Start(string file, string arguments)
        {
            var process = new Process
            {
                StartInfo = new ProcessStartInfo(file, arguments) { UseShellExecute = false, RedirectStandardOutput = true, RedirectStandardError = true }
            };
            DataReceivedEventHandler keep = (sender, e) =>
            {
                if (e.Data != null) lock (output) output.AppendLine(e.Data);
            };
            process.OutputDataReceived += keep;
            process.ErrorDataReceived += keep;
            process.Start();
            process.BeginOutputReadLine();
            process.BeginErrorReadLine();
            return process;
        }

        /// <summary>
        /// Waits a few seconds for the stand-in to print text.
        /// </summary>
        public bool Printed(string text)
        {
            for (int i = 0; i < 100 && !Output.Contains(text); i++) Thread.Sleep(50);
            return Output.Contains(text);
        }

        private static void WaitFor(Func<bool> ready)
        {
            for (int i = 0; i < 200 && !ready(); i++) Thread.Sleep(50);
            if (!ready()) throw new TimeoutException("The pseudo-terminal or the terminal stand-in did not start.");
        }

        public void Dispose()
        {
            foreach (var process in new[] { device, socat })
            {
                if (process == null || process.HasExited) continue;
                process.Kill();
                process.WaitForExit(5000);
            }
        }
    }
}
