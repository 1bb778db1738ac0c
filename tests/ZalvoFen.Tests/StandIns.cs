using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;

namespace ZalvoFen.Tests
{
    /// <summary>
    /// Starts a built stand-in program (dotnet stubs/...dll) on a free 127.0.0.1 port ({0} in its
    /// arguments), waits for its "listening" line and kills it at the end.
    /// </summary>
    public abstract class StandIn : IDisposable
    {
        public static readonly string Repo = FindRepo();
        private readonly Process process;
        public readonly int Port = FreePort();

        protected StandIn(string dll, string arguments)
        {
            process = Process.Start(new ProcessStartInfo("dotnet", $"\"{Path.Combine(Repo, dll)}\" {string.Format(arguments, Port)}")
                { UseShellExecute = false, RedirectStandardOutput = true });
            string line;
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

    /// <summary>The SQL Server stand-in with 009's Transaction_Callback table, in a fresh data folder.</summary>
    public sealed class SqlStandIn : StandIn
    {
        public SqlStandIn() : base("stubs/SqlServer/bin/Debug/SqlServer.dll",
            $"--port {{0}} --data \"{Path.Combine(Path.GetTempPath(), "klap-sql-" + Guid.NewGuid().ToString("N"))}\" " +
            $"\"{Path.Combine(Repo, "009_ZalvoFen/Database/Transaction_Callback.sql")}\"") { }

        public string ConnectionString => $"Data Source=127.0.0.1,{Port};Initial Catalog=Klap_Api;User ID=sa;Password=x";
    }

    /// <summary>The Klap API stand-in (stubs/KlapApi).</summary>
    public sealed class KlapApiStandIn : StandIn
    {
        public KlapApiStandIn() : base("stubs/KlapApi/bin/Debug/KlapApi.dll", "{0}") { }

        public string BaseUrl => $"http://127.0.0.1:{Port}";
    }
}
