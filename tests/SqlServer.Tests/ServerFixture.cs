/*
 * Starts the SqlServer program with schema.sql from the test folder and a fresh data folder under
 * temp. Tests get its port, its data path and connection strings. Startup fails fast: the first
 * output line must announce exactly the chosen port, or the process is killed, the folder deleted
 * and an exception thrown.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;

namespace SqlServer.Tests
{
    /// <summary>Starts the SQL Server stand-in on a free port with schema.sql and stops it after the tests.</summary>
    public sealed class ServerFixture : IDisposable
    {
        readonly Process process;
        public readonly string Data;
        public readonly int Port;

        public ServerFixture()
        {
            // the test assembly may run from a shadow copy: its code base is the build folder
            string dir = Path.GetDirectoryName(new Uri(typeof(ServerFixture).Assembly.CodeBase).LocalPath);
            string root = dir;
            while (!Directory.Exists(Path.Combine(root, "stubs", "SqlServer"))) root = Path.GetDirectoryName(root);
            string dll = Path.Combine(root, "stubs", "SqlServer", "bin", "Debug", "SqlServer.dll");
            if (!File.Exists(dll)) dll = Path.Combine(root, "stubs", "SqlServer", "bin", "Release", "SqlServer.dll");
            // Binding port 0 lets the system pick a free port, which is read back and released for
            // the program.
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            Port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            Data = Path.Combine(Path.GetTempPath(), "sqlserver-tests-" + Guid.NewGuid().ToString("N"));
            var start = new ProcessStartInfo("dotnet", "\"" + dll + "\" --port " + Port + " --data \"" + Data + "\" \"" + Path.Combine(dir, "schema.sql") + "\"")
            {
                UseShellExecute = false,
                RedirectStandardOutput = true
            };
            process = Process.Start(start);
            string line = process.StandardOutput.ReadLine();
            if (line != "listening on 127.0.0.1:" + Port)
            {
                Dispose();
                throw new InvalidOperationException("the stand-in did not start cleanly: " + line);
            }
        }

        public string ConnectionString(string database)
        {
            return "Data Source=127.0.0.1," + Port + ";Initial Catalog=" + database + ";User ID=sa;Password=x;Connect Timeout=10";
        }

        public void Dispose()
        {
            if (!process.HasExited) process.Kill();
            // Waiting for exit before deleting keeps the data folder from being removed while the
            // process may still use it.
            process.WaitForExit();
            if (Directory.Exists(Data)) Directory.Delete(Data, true);
        }
    }
}
