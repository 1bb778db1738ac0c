using System;
using System.IO;
using Tests.Shared;

namespace ZalvoFen.Tests
{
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
