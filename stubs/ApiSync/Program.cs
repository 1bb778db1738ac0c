// Stand-in for 020's own web service (MdlVariables.urlApiSync), which is not here. It listens on
// 127.0.0.1 and serves what 020 asks of it (LibreDte.Rest.ServiceDTE, ClsSyncMaestros):
//   GET  dte/{tipo}/{id}       the DTEs the program stored (VenDte of the company database) with folio id,
//                              tipo "fact" = invoices (SII 33, 34) or an SII code: {"Items":[{"Id":folio,...}]}
//   GET  dte/{tipo}/{id}/pdf   that DTE printed from its XML as a PDF
//   GET  dte/{tipo}/{id}/xml   that DTE's signed XML as stored
//   POST peldarex/sync/maestros/{entidad}   a master sent by a central database: appended to the posts file,
//                              once per Idempotency-Key; 401 without a bearer token
// It reads the company database from the SQLite file the SQL Server stand-in keeps it in.
// Usage: ApiSync --port N --db <data folder>/prixus_<rut>.db [--posts file]
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.Json;
using System.Xml.Linq;
using Microsoft.Data.Sqlite;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;

namespace ApiSync
{
    public static class Program
    {
        private static string db;
        private static string posts = "sync-posts.jsonl";
        private static readonly HashSet<string> claves = new HashSet<string>();

        public static void Main(string[] args)
        {
            int port = 8085;
            for (int i = 0; i + 1 < args.Length; i += 2)
            {
                if (args[i] == "--port") port = int.Parse(args[i + 1]);
                else if (args[i] == "--db") db = args[i + 1];
                else if (args[i] == "--posts") posts = args[i + 1];
            }
            GlobalFontSettings.FontResolver = new Fuentes();
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            Console.WriteLine("listening on 127.0.0.1:" + port);
            while (true)
            {
                var ctx = listener.GetContext();
                try { Atender(ctx); }
                catch (Exception ex) { Responder(ctx, 500, "application/json", Encoding.UTF8.GetBytes(JsonSerializer.Serialize(new { message = ex.Message }))); }
            }
        }

        private static void Atender(HttpListenerContext ctx)
        {
            var partes = ctx.Request.Url.AbsolutePath.Trim('/').Split('/');
            if (ctx.Request.HttpMethod == "GET" && partes.Length >= 3 && partes[0] == "dte")
            {
                var dtes = Buscar(partes[1], Uri.UnescapeDataString(partes[2]));
                if (partes.Length == 4 && (partes[3] == "pdf" || partes[3] == "xml"))
                {
                    if (dtes.Count == 0) { Responder(ctx, 404, "application/json", Encoding.UTF8.GetBytes("{\"message\":\"DTE no encontrado\"}")); return; }
                    if (partes[3] == "xml") Responder(ctx, 200, "application/xml", Encoding.GetEncoding("ISO-8859-1").GetBytes(dtes[0].Xml));
                    else Responder(ctx, 200, "application/pdf", Pdf(XDocument.Parse(dtes[0].Xml)));
                    return;
                }
                var items = dtes.Select(d => new { Id = d.Folio, Tipo = d.Codsii, Folio = d.Folio, Fecha = d.Fecha });
                Responder(ctx, 200, "application/json", Encoding.UTF8.GetBytes(JsonSerializer.Serialize(new { Items = items })));
            }
            else if (ctx.Request.HttpMethod == "POST" && partes.Length == 4 && string.Join("/", partes.Take(3)) == "peldarex/sync/maestros")
            {
                if (!(ctx.Request.Headers["Authorization"] ?? "").StartsWith("Bearer ")) { Responder(ctx, 401, "application/json", Encoding.UTF8.GetBytes("{\"message\":\"Sin token\"}")); return; }
                string cuerpo = new StreamReader(ctx.Request.InputStream, Encoding.UTF8).ReadToEnd();
                string clave = ctx.Request.Headers["Idempotency-Key"] ?? Guid.NewGuid().ToString();
                if (claves.Add(clave))
                    File.AppendAllText(posts, JsonSerializer.Serialize(new { entidad = partes[3], clave, cuerpo = JsonDocument.Parse(cuerpo).RootElement }) + "\n");
                Responder(ctx, 200, "application/json", Encoding.UTF8.GetBytes("{\"ok\":true}"));
            }
            else
                Responder(ctx, 404, "application/json", Encoding.UTF8.GetBytes("{\"message\":\"Ruta desconocida\"}"));
        }

        private class Dte { public int Codsii; public long Folio; public string Fecha; public string Xml; }

        private static List<Dte> Buscar(string tipo, string id)
        {
            var lista = new List<Dte>();
            using (var cn = new SqliteConnection("Data Source=" + db + ";Mode=ReadOnly;Pooling=False"))
            {
                cn.Open();
                var cmd = cn.CreateCommand();
                cmd.CommandText = "SELECT codsii, numinv, fecha, xml FROM VenDte WHERE numinv = $folio AND " +
                    (tipo == "fact" ? "codsii IN (33, 34)" : "codsii = $tipo") + " ORDER BY codsii";
                cmd.Parameters.AddWithValue("$folio", long.Parse(id));
                if (tipo != "fact") cmd.Parameters.AddWithValue("$tipo", int.Parse(tipo));
                using (var rdr = cmd.ExecuteReader())
                    while (rdr.Read())
                        lista.Add(new Dte { Codsii = rdr.GetInt32(0), Folio = rdr.GetInt64(1), Fecha = rdr.IsDBNull(2) ? "" : rdr.GetValue(2).ToString(), Xml = rdr.GetString(3) });
            }
            return lista;
        }

        // The DTE as a printed page: issuer, document, receiver, lines and totals, from its own XML.
        private static byte[] Pdf(XDocument dte)
        {
            string V(string nombre) => dte.Descendants().FirstOrDefault(e => e.Name.LocalName == nombre)?.Value ?? "";
            var lineas = new List<string>
            {
                V("RznSoc"), "RUT " + V("RUTEmisor") + "  " + V("GiroEmis"), V("DirOrigen") + " " + V("CmnaOrigen"), "",
                "DTE tipo " + V("TipoDTE") + "  N° " + V("Folio") + "  Fecha " + V("FchEmis"), "",
                "Señor(es): " + V("RznSocRecep") + "  RUT " + V("RUTRecep"), V("DirRecep") + " " + V("CmnaRecep"), ""
            };
            foreach (var d in dte.Descendants().Where(e => e.Name.LocalName == "Detalle"))
            {
                string C(string n) => d.Elements().FirstOrDefault(e => e.Name.LocalName == n)?.Value ?? "";
                lineas.Add(C("QtyItem") + " x " + C("NmbItem") + "  a " + C("PrcItem") + " = " + C("MontoItem"));
            }
            lineas.AddRange(new[] { "", "Neto " + V("MntNeto") + "  Exento " + V("MntExe") + "  IVA " + V("IVA"), "Total " + V("MntTotal") });
            using (var documento = new PdfDocument())
            {
                var pagina = documento.AddPage();
                using (var g = XGraphics.FromPdfPage(pagina))
                {
                    var fuente = new XFont("DejaVu Sans", 10);
                    for (int i = 0; i < lineas.Count; i++)
                        g.DrawString(lineas[i], fuente, XBrushes.Black, 40, 50 + i * 16);
                }
                var ms = new MemoryStream();
                documento.Save(ms);
                return ms.ToArray();
            }
        }

        private static void Responder(HttpListenerContext ctx, int estado, string tipo, byte[] cuerpo)
        {
            ctx.Response.StatusCode = estado;
            ctx.Response.ContentType = tipo;
            ctx.Response.OutputStream.Write(cuerpo, 0, cuerpo.Length);
            ctx.Response.Close();
        }

        // PDFsharp needs font files off Windows: the system's DejaVu Sans.
        private class Fuentes : IFontResolver
        {
            public FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic) => new FontResolverInfo("DejaVuSans");
            public byte[] GetFont(string faceName) => File.ReadAllBytes("/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf");
        }
    }
}
