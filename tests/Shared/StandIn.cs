using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;

namespace Tests.Shared
{
    /// <summary>
    /// Starts a built stand-in program (dotnet stubs/...dll) on a free 127.0.0.1 port ({0} in its
    /// arguments), waits for its "listening" line and kills it at the end.
    /// </summary>
    public abstract class StandIn : IDisposable
    {
        public static readonly string Repo = FindRepo();
        private readonly Process process;
        /// <summary>
        /// Initialized before the constructor body runs, so the port is ready to fill the {0}
        /// placeholder in the arguments.
        /// </summary>
        public readonly int Port = FreePort();

        protected StandIn(string dll, string arguments)
        {
            process = Process.Start(new ProcessStartInfo("dotnet", $"\"{Path.Combine(Repo, dll)}\" {string.Format(arguments, Port)}")
                { UseShellExecute = false, RedirectStandardOutput = true });
            string line;
            // The loop also stops when output ends, so a program that exits early does not hang
            // the caller.
            while ((line = process.StandardOutput.ReadLine()) != null && !line.Contains("listening")) { }
        }

        private static string FindRepo()
        {
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            while (!File.Exists(Path.Combine(dir, "Enterprise.sln"))) dir = Path.GetDirectoryName(dir);
            return dir;
        }

        private static int FreePort()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            return port;
        }

        public void Dispose()
        {
            if (!process.HasExited) process.Kill();
        }
    }
}
