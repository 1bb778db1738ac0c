using System;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.IO.Pipes;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using EncDec;
using Xunit;

namespace ElraRa.Tests
{
    /// <summary>
    /// Runs the SQL Server stand-in (stubs/SqlServer) with 023's schema and ElraRa.exe itself over a
    /// work folder of its own (the display comes from xvfb-run); both are killed at the end.
    /// </summary>
    public sealed class ElraRaRunning : IDisposable
    {
        /// <summary>
        /// The same key goes to ElraRa.exe as DTE_OFFLINE_CLAVE and encrypts A and B, so the
        /// program can read the values each upload carries.
        /// </summary>
        private const string Clave = "clave-de-prueba";
        private readonly Process sql, elraRa;
        public readonly string Offline = Path.Combine(Path.GetTempPath(), "elrara-" + Guid.NewGuid().ToString("N"));
        public readonly string Servidor, A, B;

        public ElraRaRunning()
        {
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            while (!File.Exists(Path.Combine(dir, "Enterprise.sln"))) dir = Path.GetDirectoryName(dir);
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            Servidor = "127.0.0.1," + port;

            sql = Process.Start(new ProcessStartInfo("dotnet", $"\"{Path.Combine(dir, "stubs/SqlServer/bin/Debug/SqlServer.dll")}\" --port {port}"
                + $" --data \"{Path.Combine(Offline, "sqldata")}\" \"{Path.Combine(dir, "023_ElraRa/Database/ElraRa.sql")}\"")
                { UseShellExecute = false, RedirectStandardOutput = true });
            while (!(sql.StandardOutput.ReadLine() ?? "listening").StartsWith("listening")) { }

            var start = new ProcessStartInfo("mono", $"\"{Path.Combine(dir, "023_ElraRa/src/bin/Debug/ElraRa.exe")}\"") { UseShellExecute = false };
            start.EnvironmentVariables["DTE_OFFLINE_CARPETA"] = Offline;
            start.EnvironmentVariables["DTE_OFFLINE_SERVIDOR"] = Servidor;
            start.EnvironmentVariables["DTE_OFFLINE_CLAVE"] = Clave;
            elraRa = Process.Start(start);
            A = Cifrar("76123456");
            B = Cifrar(Conexion("Prixus_76123456"));
            // Polls the pipe up to 60 times, 500 ms apart, until the program answers; if it never
            // does, the constructor still returns and the tests fail on their own asserts.
            for (int i = 0; i < 60 && Enviar("ESTADO") == ""; i++) Thread.Sleep(500);
        }

        private static string Cifrar(string texto)
        {
            var c = new Clase_EncDec();
            c.a(Clave);
            return c.EncryptText(texto);
        }

        public string Conexion(string baseDatos) => $"Data Source={Servidor};Initial Catalog={baseDatos};User ID=sa;Password=x";

        /// <summary>The request 020 sends (MdlVariables.SendCommandElraRa): one line out, one line back.</summary>
        public static string Enviar(string comando)
        {
            // Under Mono a pipe is a Unix socket that the server closes after each answer; a client
            // connecting in that moment is reset, so requests are not sent back to back.
            Thread.Sleep(100);
            // A connect timeout, a reset or any other failure gives "", the same as no answer,
            // which the constructor's poll waits past.
            try
            {
                using (var pipe = new NamedPipeClientStream(".", "ElraRaServer", PipeDirection.InOut, PipeOptions.None))
                {
                    pipe.Connect(5000);
                    var sw = new StreamWriter(pipe) { AutoFlush = true };
                    sw.WriteLine(comando);
                    return new StreamReader(pipe).ReadLine() ?? "";
                }
            }
            catch (Exception) { return ""; }
        }

        /// <summary>Drops an offline file in 0_Pendientes and returns the name it gets in 3_Almacen.</summary>
        public string Subir(string nombre, string contenido)
        {
            File.WriteAllText(Path.Combine(Offline, "0_Pendientes", nombre), contenido);
            // Checks up to 120 times, 250 ms apart, about 30 s; the Sleep in the iterator runs
            // only after a failed check. Null means nothing was filed, so the StartsWith asserts
            // fail.
            for (int i = 0; i < 120; i++, Thread.Sleep(250))
            {
                var archivado = Directory.GetFiles(Path.Combine(Offline, "3_Almacen")).Select(Path.GetFileName).FirstOrDefault(n => n.EndsWith(";" + nombre));
                if (archivado != null) return archivado;
            }
            return null;
        }

        public void Dispose()
        {
            foreach (var p in new[] { elraRa, sql }) { p.Kill(); p.WaitForExit(); }
        }
    }

    public class UploadTests : IClassFixture<ElraRaRunning>
    {
        private readonly ElraRaRunning elraRa;
        public UploadTests(ElraRaRunning elraRa) { this.elraRa = elraRa; }

        private string Dto(string folio, string pathDte) =>
            $"{{\"A\":\"{elraRa.A}\",\"B\":\"{elraRa.B}\",\"TipoDte\":33,\"Folio\":\"{folio}\","
            + $"\"FechaEmision\":\"2026-12-01T10:15:00\",\"CorreoComercial\":\"a@b.cl\",\"NombreFormato\":\"Carta\",\"Hash\":\"h{folio}\",\"PathDte\":\"{pathDte}\"}}";

        [Fact]
        public void ThePipeAnswersTheStateAndTheStuckDocumentFlag()
        {
            Assert.Equal("En ejecución", ElraRaRunning.Enviar("ESTADO"));
            Assert.Equal("false", ElraRaRunning.Enviar("ESTADO_DTE_EN_PROCESO"));
        }

        [Fact]
        public void APendingFileIsStoredInTheGlobalDatabaseAndFiledOk()
        {
            var xml = Path.GetTempFileName();
            File.WriteAllText(xml, "<DTE/>");

            Assert.StartsWith("Ok;", elraRa.Subir("a;b;33;1200", Dto("1200", xml)));

            using (var cn = new SqlConnection(elraRa.Conexion("facturas")))
            {
                cn.Open();
                // The table's suffix is the value encrypted into A; the upload is expected with
                // estado_sii 1, trackid "-1", its hash and the XML file's bytes unchanged.
                var rdr = new SqlCommand("SELECT estado_sii, trackid, dte_hash, dte_xml FROM xmlventas_76123456 WHERE tipo_sii = 33 AND numdoc = 1200", cn).ExecuteReader();
                Assert.True(rdr.Read());
                Assert.Equal((1, "-1", "h1200"), (Convert.ToInt32(rdr[0]), rdr.GetString(1), rdr.GetString(2)));
                Assert.Equal(File.ReadAllBytes(xml), (byte[])rdr[3]);
            }
            // The A and B pair is also written to the connections file in the Log folder, in the
            // "&&&" layout the handler tests read.
            Assert.Contains(elraRa.A + "&&&" + elraRa.B, File.ReadAllLines(Path.Combine(elraRa.Offline, "Log", "configA.peldarex")));
        }

        [Fact]
        public void BrokenFilesAreFiledWithTheirErrorAndAMissingXmlIsRejectedInTheCompanyDatabase()
        {
            using (var cn = new SqlConnection(elraRa.Conexion("Prixus_76123456")))
            {
                cn.Open();
                // A row for document 1302 in state 1 is put in first, so the rejected upload of
                // that folio can be seen to change it to 5.
                new SqlCommand("INSERT INTO venDTE (codsii, numinv, estado_sii) VALUES (33, 1302, 1)", cn).ExecuteNonQuery();

                // Each broken upload is expected to be filed with its own code: a name without
                // fields, a type field of "xx", content that is not JSON, and an XML path that
                // does not exist.
                Assert.StartsWith("Error1;", elraRa.Subir("roto", Dto("1300", "")));
                Assert.StartsWith("Error2;", elraRa.Subir("a;b;xx;1301", Dto("1301", "")));
                Assert.StartsWith("Error3;", elraRa.Subir("a;b;33;1303", "no es json"));
                Assert.StartsWith("Error4;", elraRa.Subir("a;b;33;1302", Dto("1302", "/no/existe.xml")));
                Assert.Equal(5, Convert.ToInt32(new SqlCommand("SELECT estado_sii FROM venDTE WHERE codsii = 33 AND numinv = 1302", cn).ExecuteScalar()));
            }
        }
    }
}
