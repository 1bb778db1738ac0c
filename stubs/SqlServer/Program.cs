// Stand-in for SQL Server: listens on 127.0.0.1, speaks TDS to System.Data.SqlClient and keeps each
// database in a SQLite file. Usage: SqlServer [--port 1433] [--data folder] [script.sql ...]
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text.RegularExpressions;
using System.Threading;

namespace SqlServer
{
    public static class Program
    {
        class Discard : IOutput
        {
            public void Rows(ResultSet rs) { }
            public void Count(long rows, bool counted) { }
        }

        public static int Main(string[] args)
        {
            int port = 1433;
            string data = "sqldata";
            var scripts = new List<string>();
            for (int i = 0; i < args.Length; i++)
            {
                if (args[i] == "--port") port = int.Parse(args[++i]);
                else if (args[i] == "--data") data = args[++i];
                else scripts.Add(args[i]);
            }
            var server = new Server(Path.GetFullPath(data));
            int failures = 0;
            using (var s = server.Open())
            {
                s.Use("master");
                foreach (var script in scripts) failures += Load(s, script);
            }
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("listening on 127.0.0.1:" + port + (failures > 0 ? " (" + failures + " script errors)" : ""));
            while (true)
            {
                var client = listener.AcceptTcpClient();
                new Thread(() => Serve(server, client)) { IsBackground = true }.Start();
            }
        }

        static void Serve(Server server, TcpClient client)
        {
            using (client)
            using (var session = server.Open())
            {
                try
                {
                    client.NoDelay = true;
                    new TdsConnection(client.GetStream(), session) { ClientProcess = PeerProcess((IPEndPoint)client.Client.RemoteEndPoint) }.Run();
                }
                catch (IOException) { }
                catch (Exception e) { Console.Error.WriteLine("session " + session.Spid + ": " + e); }
            }
        }

        /// <summary>
        /// The id of the process of this machine that holds the client end of a connection (from
        /// /proc), or 0. SQL Server shows the process id a client gives at login; Mono's SqlClient
        /// gives a random number there, so the program's own id is found from its socket.
        /// </summary>
        static int PeerProcess(IPEndPoint peer)
        {
            try
            {
                string port = ":" + peer.Port.ToString("X4");
                string inode = File.ReadLines("/proc/net/tcp").Concat(File.ReadLines("/proc/net/tcp6"))
                    .Select(l => l.Split(' ', StringSplitOptions.RemoveEmptyEntries))
                    .Where(f => f.Length > 9 && f[1].EndsWith(port)).Select(f => "socket:[" + f[9] + "]").FirstOrDefault();
                foreach (var dir in inode == null ? new string[0] : Directory.GetDirectories("/proc"))
                {
                    if (!int.TryParse(Path.GetFileName(dir), out int pid)) continue;
                    try
                    {
                        if (Directory.GetFiles(dir + "/fd").Any(fd => new FileInfo(fd).LinkTarget == inode)) return pid;
                    }
                    catch (Exception) { }
                }
            }
            catch (Exception) { }
            return 0;
        }

        /// <summary>Runs a T-SQL script batch by batch (GO lines separate them); returns the number of failed batches.</summary>
        static int Load(Session s, string path)
        {
            var lines = File.ReadAllLines(path);
            var batch = new List<string>();
            int start = 1, failures = 0;
            for (int i = 0; i <= lines.Length; i++)
            {
                if (i < lines.Length && !Regex.IsMatch(lines[i], @"^\s*GO\s*;?\s*$", RegexOptions.IgnoreCase))
                {
                    batch.Add(lines[i]);
                    continue;
                }
                string sql = string.Join("\n", batch);
                if (sql.Trim().Length > 0)
                {
                    try
                    {
                        s.ExecuteBatch(sql, new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase), new Discard());
                    }
                    catch (TsqlException e)
                    {
                        failures++;
                        Console.Error.WriteLine(path + ":" + start + ": Msg " + e.Number + ": " + e.Message);
                    }
                }
                batch.Clear();
                start = i + 2;
            }
            return failures;
        }
    }
}
